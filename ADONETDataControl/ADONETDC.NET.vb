' Loads the rows of one OLE DB SELECT into a DataSet table named "Recordset" and shows them
' through a DataView, with a small navigator bar of four buttons and a caption. Open builds the
' connection, adapter, command builder, DataSet and view. The move, add, update, delete and find
' methods then all act on the parent form's BindingContext entry for objDataView, so controls
' bound with BindData follow the same current row. The four Move methods, RsGotoRecord, RsFind and
' RsAddNew raise OnMoving, which a handler can cancel through the shared CancelMove field. Most
' failures put text in ErrorMsg before raising OnDataError.
Option Strict Off
Option Explicit On 

Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.ComponentModel

<System.AttributeUsage(System.AttributeTargets.All)> _
Public Class ADONETDC

#Region "Ενωμερώσεις (Enumerations)"
    '=====================================================================================
    '        Κατάσταση της τρέχουσας εγγραφής
    '=====================================================================================
    Public Enum EnumRsMode
        ''' <summary>
        ''' RsMode returns Normal in two cases: when the view is empty, and when the current row is
        ''' neither a pending new row nor under edit. AddNew and Edit come from the current
        ''' DataRowView's IsNew and IsEdit flags.
        ''' </summary>
        Normal = 0      'Κανονική
        ''' <summary>
        ''' AddNew is reported from the moment RsAddNew adds a blank row. It lasts until that row is
        ''' committed by RsUpdate's EndCurrentEdit or dropped by RsCancelUpdate.
        ''' </summary>
        AddNew = 1      'Προσθήκη (Insert)
        ''' <summary>
        ''' Edit is reported while the current row has an edit begun through its bound controls that
        ''' has not yet been committed or cancelled.
        ''' </summary>
        Edit = 2        'Τροποποίηση (Update)
    End Enum

    '=====================================================================================
    '        Τύπος Εύρεσης για Συμβολοσειρές (Find) 
    '        Ταίριασμα ή Ομοιότητα
    'Equal : Ιση / StartsWith: Ξεκινά με / EndsWith: Τελειώνει με / Contains: Περιέχει
    '=====================================================================================
    Public Enum FindTypeForStringEnum
        ''' <summary>
        ''' These four values are read only by CompareString, which RsFind calls for String columns.
        ''' Both sides are compared after the optional upper-casing chosen by MatchCaseForString.
        ''' </summary>
        Equal = 1
        StartsWith = 2
        EndsWith = 3
        Contains = 4
    End Enum

    '=====================================================================================
    '        Κατεύθυνση Μετακίνησης στην Εγγραφή
    '=====================================================================================
    Public Enum MovingDirectionEnum
        ''' <summary>
        ''' These values reach handlers as the Direction argument of OnMoving. RsMoveFirst,
        ''' RsMovePrevious, RsMoveNext and RsMoveLast send the four navigation values; RsGotoRecord
        ''' sends GotoRec, RsFind sends FindRec and RsAddNew sends AddNewRec.
        ''' </summary>
        FirstRec = 0    'Αρχή
        PreviousRec = 1 'Προηγούμενο
        NextRec = 2     'Επόμενο
        LastRec = 3     'Τέλος
        ''' <summary>
        ''' GotoRec is raised before RsGotoRecord checks its position argument. A handler therefore
        ''' sees it even for a negative position, which then causes no move.
        ''' </summary>
        GotoRec = 4     'Πήγαινε στην Εγγραφή Νο..
        ''' <summary>
        ''' FindRec is raised only after RsFind has found a matching row. A search that finds
        ''' nothing never raises OnMoving.
        ''' </summary>
        FindRec = 5     'Εύρεση Εγγραφής
        ''' <summary>
        ''' AddNewRec lets a handler veto RsAddNew before any row is added. Cancelling makes
        ''' RsAddNew return False and leaves the added-record flag as it was.
        ''' </summary>
        AddNewRec = 6   'Προσθήκη Νέας Εγγραφής
    End Enum

    '===================================================================================
    '        Τύποι Αύξουσας Αρίθμησης για Πρωτεύον Κλειδί
    '===================================================================================
    Public Enum PrimaryKeyIncrementalTypeEnum
        ''' <summary>
        ''' AutoIncremental is the initial value of _PrimaryKeyIncrementalType; callers or the
        ''' designer can switch it to ManualIncremental through PrimaryKeyIncrementalType.
        ''' </summary>
        AutoIncremental = 1     'Αυτόματη
        ManualIncremental = 2   'Χειροκίνητη
    End Enum
#End Region

#Region "Συμβάντα (Events)"
    '=====================================================================================
    '        Το Event OnMoveComplete προκύπτει μετά από Move στην εγγραφή
    '=====================================================================================
    Public Event OnMoveComplete()

    '=====================================================================================
    '        Το Event OnMoving προκύπτει πριν από Move στην εγγραφή
    '        Αν τεθεί CancelMove = True το Move ακυρώνεται
    '=====================================================================================
    Public Event OnMoving(ByVal Direction As MovingDirectionEnum, ByRef CancelMove As Boolean)

    '=====================================================================================
    '        Το Event OnDataError
    '=====================================================================================
    Public Event OnDataError()
#End Region

#Region "Constants"
    '==========================================================================================
    '        Width and height of the buttons: BtnFirst, BtnPrevious, BtnLast, BtnNext
    '==========================================================================================
    Private Const _WidthBtn As Integer = 27
    ''' <summary>
    ''' _HeightBtn gives the control its starting height in the constructor. _WidthBtn fixes each
    ''' button's width in OnResize, where every button position and the caption's width are computed
    ''' from it.
    ''' </summary>
    Private Const _HeightBtn As Integer = 22
#End Region

#Region "Properties (Ιδιοκτησίες)"
#Region "Appearance (Εμφάνιση)"
    '==========================================================================================
    '        Είναι Background χρώμα για τα buttons σε mouse over κατάσταση
    '==========================================================================================
    <Category("Appearance"), _
    Description("Το background χρώμα των buttons σε mouse over κατάσταση")> _
    Public Property BackColorOver() As System.Drawing.Color
        Get
            'Property BackColorOver
            Return _BackColorOver
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' The new colour is compared with the stored one first, so the four buttons are only
            ' written to when the colour actually changes.
            If BackColorOver.Equals(Value) = False Then
                _BackColorOver = Value
                ' The colour is copied to all four navigation buttons so they share one hover
                ' colour. The backing field keeps the same value for the getter.
                BtnFirst.BackColorOver = Value
                BtnPrevious.BackColorOver = Value
                BtnNext.BackColorOver = Value
                BtnLast.BackColorOver = Value
            End If
        End Set
    End Property
    Private _BackColorOver As System.Drawing.Color

    '==========================================================================================
    '        Είναι Background χρώμα για τα buttons σε mouse down κατάσταση
    '==========================================================================================
    <Category("Appearance"), _
    Description("Το background χρώμα των buttons σε mouse down κατάσταση")> _
    Public Property BackColorDown() As System.Drawing.Color
        Get
            'Property BackColorDown
            Return _BackColorDown
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' As with BackColorOver, an unchanged value skips the update, and a new one is pushed
            ' to all four buttons so they share one pressed colour.
            If BackColorDown.Equals(Value) = False Then
                _BackColorDown = Value
                BtnFirst.BackColorDown = Value
                BtnPrevious.BackColorDown = Value
                BtnNext.BackColorDown = Value
                BtnLast.BackColorDown = Value
            End If
        End Set
    End Property
    Private _BackColorDown As System.Drawing.Color

    '==========================================================================================
    '        Είναι Background χρώμα του caption
    '==========================================================================================
    <Category("Appearance"), _
    Description("Το background χρώμα του caption")> _
    Public Property BackColorCaption() As System.Drawing.Color
        Get
            'Property BackColorCaption
            Return _BackColorCaption
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Only the caption label takes this colour; the buttons keep their own colours from
            ' BackColorOver and BackColorDown.
            If BackColorCaption.Equals(Value) = False Then
                _BackColorCaption = Value
                LblCaption.BackColor = Value
            End If
        End Set
    End Property
    Private _BackColorCaption As System.Drawing.Color


    '==================================================================================
    '        Το κείμενο (caption) του control
    '==================================================================================
    <Category("Appearance"), _
    Description("Το κείμενο του ADONET Data control")> _
    Public Property Caption() As String
        Get
            'Property Caption
            Return _Caption
        End Get
        Set(ByVal Value As String)
            ' Caption and the control's Text both write LblCaption.Text, the latter through the
            ' TextChanged handler. Whichever was set last is what the label shows, and Caption's
            ' getter still returns its own stored value after Text changes.
            If Caption <> Value Then
                _Caption = Value
                LblCaption.Text = Value
            End If
        End Set
    End Property
    Private _Caption As String
#End Region

#Region "Data (Δεδομένα)"

    '==================================================================================
    '        Επιτρέπει ή όχι την εισαγωγή νέων εγγραφών
    '==================================================================================
    <Category("Data"), _
    Description("Επιτρέπει ή όχι την εισαγωγή νέων εγγραφών")> _
    Public Property AllowAdd() As Boolean
        Get
            'Property AllowAdd
            Return _AllowAdd
        End Get
        Set(ByVal Value As Boolean)
            ' AllowAdd, AllowEdit and AllowDelete reach the DataView only in MakeDataView, which
            ' runs from Open and RsRefresh. A change made after Open takes effect on the next
            ' RsRefresh or Open.
            If AllowAdd <> Value Then
                _AllowAdd = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The field starts False, but the constructor sets all three permissions to True, so a new
    ''' control allows adding, editing and deleting.
    ''' </summary>
    Private _AllowAdd As Boolean

    '==================================================================================
    '        Επιτρέπει ή όχι την τροποποίηση των εγγραφών
    '==================================================================================
    <Category("Data"), _
    Description("Επιτρέπει ή όχι την τροποποίηση των εγγραφών")> _
    Public Property AllowEdit() As Boolean
        Get
            'Property AllowEdit
            Return _AllowEdit
        End Get
        Set(ByVal Value As Boolean)
            If AllowEdit <> Value Then
                _AllowEdit = Value
            End If
        End Set
    End Property
    Private _AllowEdit As Boolean

    '==================================================================================
    '        Επιτρέπει ή όχι τη διαγραφή των εγγραφών
    '==================================================================================
    <Category("Data"), _
    Description("Επιτρέπει ή όχι την εισαγωγή νέων εγγραφών")> _
    Public Property AllowDelete() As Boolean
        Get
            'Property AllowDelete
            Return _AllowDelete
        End Get
        Set(ByVal Value As Boolean)
            If AllowDelete <> Value Then
                _AllowDelete = Value
            End If
        End Set
    End Property
    Private _AllowDelete As Boolean

    '==================================================================================
    '        Ιδιοκτησία του αλφαριθμητικού Sort, όπως έχει τεθεί στην RsSort
    '==================================================================================
    <Browsable(False), _
    Description("Το αλφαριθμητικό Sort, όπως έχει τεθεί στην RsSort"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     ReadOnly Property SortText() As String
        Get
            'Property SortText
            Return _SortText
        End Get
    End Property
    ''' <summary>
    ''' _SortText is written only by RsSort, after a non-blank sort string has been accepted by the
    ''' view. A sort set directly on the public objDataView is not reflected here.
    ''' </summary>
    Private _SortText As String = ""

    '==================================================================================
    '        Ιδιοκτησία του αλφαριθμητικού Filter, όπως έχει τεθεί στην RsFilter
    '==================================================================================
    <Browsable(False), _
    Description("Το αλφαριθμητικό Filter, όπως έχει τεθεί στην RsFilter"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     ReadOnly Property FilterText() As String
        Get
            'Property FilterText
            Return _FilterText
        End Get
    End Property
    ''' <summary>
    ''' _FilterText is written only by RsFilter, after the view accepted the expression. A filter
    ''' set directly on objDataView is not reflected here.
    ''' </summary>
    Private _FilterText As String = ""

    '==================================================================================
    '        Ο Τύπος Εύρεσης για Συμβολοσειρές, για τη μέθοδο RsFind
    '==================================================================================
    <Browsable(False), _
    Description("O τύπος εύρεσης, για τη μέθοδο RsFind"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     Property FindTypeForString() As FindTypeForStringEnum
        Get
            'Property FindTypeForString
            Return _FindTypeForString
        End Get
        Set(ByVal Value As FindTypeForStringEnum)
            'Property FindTypeForString
            _FindTypeForString = Value
        End Set
    End Property
    ''' <summary>
    ''' The default is StartsWith: a search for "Jo" in a String column matches "John" but not
    ''' "Major".
    ''' </summary>
    Private _FindTypeForString As FindTypeForStringEnum = FindTypeForStringEnum.StartsWith

    '==================================================================================
    '        Ταίριασμα Πεζών Κεφαλαίων, για τη μέθοδο RsFind
    '==================================================================================
    <Browsable(False), _
    Description("Ταίριασμα πεζών/κεφαλαίων, για τη μέθοδο RsFind"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     Property MatchCaseForString() As Boolean
        Get
            'Property MatchCaseForString
            Return _MatchCaseForString
        End Get
        Set(ByVal Value As Boolean)
            'Property MatchCaseForString
            _MatchCaseForString = Value
        End Set
    End Property
    ''' <summary>
    ''' The default True compares the text exactly as stored. When it is False, CompareString
    ''' upper-cases both sides, so "john" and "JOHN" compare alike.
    ''' </summary>
    Private _MatchCaseForString As Boolean = True

    '==================================================================================
    '        Αυτόματη ή Χειροκίνητη Αύξουσα Αρίθμηση για Primary Key
    '==================================================================================
    <Category("Data"), _
    Description("Τύπος Aύξουσας Αρίθμησης για Primary Key"), _
    EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True)> _
    Public Property PrimaryKeyIncrementalType() As PrimaryKeyIncrementalTypeEnum
        Get
            'Property PrimaryKeyIncrementalType
            Return _PrimaryKeyIncrementalType
        End Get
        Set(ByVal Value As PrimaryKeyIncrementalTypeEnum)
            'Property PrimaryKeyIncrementalType
            _PrimaryKeyIncrementalType = Value
        End Set
    End Property
    Private _PrimaryKeyIncrementalType As PrimaryKeyIncrementalTypeEnum = PrimaryKeyIncrementalTypeEnum.AutoIncremental

    '==============================================================================================
    '        Αν πρέπει να γίνεται επαναδημιουργία του Dataset με τα δεδομένα της Βάσης, 
    '        μόλις προστεθεί νέα εγγραφή και γίνει η ενημέρωση Update
    '        Property RefreshAfterInsert
    '==============================================================================================
    <Category("Data"), _
    Description("Θα γίνεται επαναδημιουργία του Dataset με τα δεδομένα της Βάσης; "), _
    EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True)> _
    Public Property RefreshAfterInsert() As Boolean
        Get
            Return _RefreshAfterInsert
        End Get
        Set(ByVal Value As Boolean)
            _RefreshAfterInsert = Value
        End Set
    End Property
    ''' <summary>
    ''' The default is True. After RsUpdate saves changes that include a row added by RsAddNew, the
    ''' whole table is reloaded from the database through RsRefresh.
    ''' </summary>
    Private _RefreshAfterInsert As Boolean = True

    '==================================================================================
    '        Αν θα γίνεται αυτόματη ενημέρωση της τρέχουσας εγγραφής στη Βάση, 
    '        όταν γίνονται αλλαγές στην εγγραφή αυτή και πατηθούν τα Button Move
    '==================================================================================
    <Category("Data"), _
    Description("Θα γίνεται αυτόματα ενημέρωση της τρέχουσας εγγραφής στη Βάση, πατώντας τα κουμπιά μετακίνησης;"), _
    EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True)> _
    Public Property AutoUpdateAfterMove() As Boolean
        Get
            Return _AutoUpdateAfterMove
        End Get
        Set(ByVal Value As Boolean)
            _AutoUpdateAfterMove = Value
        End Set
    End Property
    ''' <summary>
    ''' The default is True. RsMoveFirst, RsMovePrevious, RsMoveNext, RsMoveLast and RsGotoRecord
    ''' each call RsUpdate before changing position, so edits made in bound controls are written to
    ''' the database as the user navigates.
    ''' </summary>
    Private _AutoUpdateAfterMove As Boolean = True

    '=====================================================================================
    '        Επιστρέφει το Connection String
    '=====================================================================================
    <Category("Data"), _
    Browsable(False), _
    Description("Επιστρέφει το αλφαριθμητικό σύνδεσης με τη Βάση"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     ReadOnly Property ConnectionString() As String
        Get
            'Property ConnectionString
            If objConnection Is Nothing = False Then
                ' Returns the string of whichever connection Open created last. Before any Open,
                ' it reads from the connection the constructor created without a connection
                ' string.
                Return objConnection.ConnectionString
            Else : Return ""
            End If
        End Get
    End Property

    '=====================================================================================
    '        Επιστρέφει αν έχει αλλαγές (προσθήκες, μεταβολές, διαγραφές) το Dataset
    '=====================================================================================
    <Category("Data"), _
    Browsable(False), _
    Description("Καθορίζει αν έχει αλλαγές (προσθήκες, μεταβολές, διαγραφές) το Dataset"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     ReadOnly Property HasChanges() As Boolean
        Get
            'Property HasChanges
            If Me.objDataSet Is Nothing = False Then
                ' DataSet.HasChanges looks at row states. An edit still pending in the binding
                ' manager is therefore not counted until RsUpdate's EndCurrentEdit commits it into
                ' the row. When objDataSet is Nothing, the Nothing returned converts to False for
                ' this Boolean.
                Return objDataSet.HasChanges
            Else : Return Nothing
            End If
        End Get
    End Property

    '=====================================================================================
    '        Ιδιοκτησία Μηνύματος Λάθους
    '=====================================================================================
    <Category("Data"), _
    Browsable(False), _
    Description("Το μήνυμα σφάλματος δεδομένων; "), _
    EditorBrowsable(EditorBrowsableState.Always)> _
     Property ErrorMsg() As String
        Get
            ' ErrorMsg holds the text of the latest failure. The catch blocks that raise
            ' OnDataError set it first, so a handler can read it inside the event. Successful
            ' calls never clear it, so it may still describe an earlier failure.
            Return _ErrorMsg
        End Get
        Set(ByVal Value As String)
            'Property ErrorMsg
            _ErrorMsg = Value
        End Set
    End Property
    Private _ErrorMsg As String

#End Region

#Region "Σχετικά"
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    ' 		        Πληροφορίες έκδοσης (Περί)
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    <Category("Appearance"), _
    Browsable(True), _
    Description("Περί"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property About() As String
        Get
            '--------------------------------------------------------------------------------
            'Συμβολοσειρά που εμφανίζει την έκδοση του ADONET Data Control 
            '--------------------------------------------------------------------------------
            About = _strAbout
        End Get
    End Property
    Private _strAbout As String = "ADO.NET Data Control Ver 1.6 - By Alex Sample"
#End Region

#End Region

#Region "Public Fields (Properties)"
    '--------------------------------------------------------------------------------
    ' Objects -  OLE DB Data Provider 
    '--------------------------------------------------------------------------------
    Public objConnection As OleDbConnection
    ''' <summary>
    ''' These public objects start as empty placeholders from the constructor and are replaced by
    ''' each Open. BindData binds controls to objDataView, and every Rs method asks the
    ''' BindingContext about that same object, so replacing it from outside detaches the bound
    ''' controls from navigation.
    ''' </summary>
    Public objDataAdapter As OleDbDataAdapter
    Public objCommBuilder As OleDbCommandBuilder
    Public objDataSet As DataSet
    Public objDataView As DataView

    '--------------------------------------------------------------------------------
    ' Get And Set Properties for CancelMove
    '--------------------------------------------------------------------------------
    Public CancelMove As Boolean
#End Region

#Region "Private Fields (Properties)"
    '--------------------------------------------------------------------------------
    ' Checks If It Is New Record
    '--------------------------------------------------------------------------------
    Dim _IsAddedNewRecord As Boolean = False

#End Region

#Region "Sub New"
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '                         Initialize Ιδιοκτησίες
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    Public Sub New()
        '--------------------------------------------------------------------------------------
        'Αυτή η γραμμή απαιτείται από το σχεδιαστή των Windows Forms
        '--------------------------------------------------------------------------------------
        MyBase.New()
        InitializeComponent()

        '--------------------------------------------------------------------------------------
        ' Total width and height of INCLUDED buttons: BtnFirst, BtnPrevious, BtnLast, BtnNext
        '--------------------------------------------------------------------------------------
        With Me
            ' The starting width is 81 plus the label's designer width. Setting Width raises
            ' Resize, and OnResize then recomputes the label's width from the resulting control
            ' width.
            .Width = 81 + LblCaption.Width
            ' The height starts at the button height; OnResize stretches all buttons and the label
            ' to whatever height the control has.
            .Height = _HeightBtn
        End With

        '--------------------------------------------------------------------------------------
        ' Gets The Back Color from The Button Object
        '--------------------------------------------------------------------------------------
        BackColorOver = BtnFirst.BackColorOver
        ' The colours are read back from BtnFirst and written through the properties. This copies
        ' the first button's designer colours into the backing fields and onto the other three
        ' buttons.
        BackColorDown = BtnFirst.BackColorDown

        '--------------------------------------------------------------------------------------
        ' Loads The Default Value for The Caption Backcolor
        '--------------------------------------------------------------------------------------
        BackColorCaption = System.Drawing.Color.WhiteSmoke

        '--------------------------------------------------------------------------------------
        ' Default Value for AllowAdd AllowEdit AllowDelete
        '--------------------------------------------------------------------------------------
        AllowAdd = True
        AllowEdit = True
        AllowDelete = True

        '--------------------------------------------------------------------------------------
        ' OLE DB Data Provider 
        '--------------------------------------------------------------------------------------
        objConnection = New OleDbConnection
        ' These placeholders let members such as HasChanges and ConnectionString be read before
        ' Open. Open closes the connection, releases all five objects and builds new ones.
        objDataAdapter = New OleDbDataAdapter
        objCommBuilder = New OleDbCommandBuilder
        objDataSet = New DataSet
        objDataView = New DataView

    End Sub

#End Region

#Region "Controls Size Resizing"
    '--------------------------------------------------------------------------------
    ' Sizing And Positioning The Controls At Run-Time
    '--------------------------------------------------------------------------------
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        'Resize
        MyBase.OnResize(e)
        '--------------------------------------------------------------------------------
        ' Keeps The Height Of The Controls Equal To The Control Height
        '--------------------------------------------------------------------------------
        Dim intHeight As Integer = Me.Height
        ' All four buttons and the caption label take the full control height, so the control's
        ' Height alone sets the height of the bar.
        With Me
            BtnFirst.Height = intHeight
            BtnPrevious.Height = intHeight
            BtnLast.Height = intHeight
            BtnNext.Height = intHeight
            LblCaption.Height = intHeight
        End With
        '--------------------------------------------------------------------------------
        ' Rearranges and Repositions The Controls
        '--------------------------------------------------------------------------------
        With Me
            BtnFirst.Left = 0
            BtnFirst.Top = 0
            ' With Width 200 and 27-pixel buttons, the layout is: First at 0, Previous at 28, Last
            ' at 200 - 27 = 173, and Next at 173 - 27 - 1 = 145. This leaves a one-pixel gap
            ' inside each pair.
            BtnPrevious.Left = BtnFirst.Left + _WidthBtn + 1
            BtnPrevious.Top = 0
            ' Last and Next are placed from the right edge, so widening the control only grows the
            ' caption between Previous and Next.
            BtnLast.Left = Me.Width - _WidthBtn
            BtnLast.Top = 0
            BtnNext.Left = BtnLast.Left - _WidthBtn - 1
            BtnNext.Top = 0
            '--------------------------------------------------------------------------------
            ' Repositioning The Control That It Is The Caption
            '--------------------------------------------------------------------------------
            LblCaption.Width = BtnNext.Left - (BtnPrevious.Left + _WidthBtn)
            ' The caption fills the space from the right edge of Previous to the left edge of
            ' Next. For Width 200 it starts at 28 + 27 = 55 and is 145 - 55 = 90 wide.
            LblCaption.Left = BtnPrevious.Left + _WidthBtn
            LblCaption.Top = 0
        End With

    End Sub

#End Region

#Region "Text Changed - Write The Text To The Label Object"
    '--------------------------------------------------------------------------------
    ' Event Occurs When The Text Changed
    '--------------------------------------------------------------------------------
    Private Sub ADONETDC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        '-------------------------------------------------------------------------------------------------
        ' The Text Of The Control Is Shown In The Caption Label
        '-------------------------------------------------------------------------------------------------
        LblCaption.Text = Me.Text
    End Sub

#End Region

#Region "Connect And Close Connection With The DataBase"
    '=====================================================================================
    '                      Διαδικασία Open
    ' Σύνδεση με τη Βάση και δημιουργία Dataset και DataView
    ' Το Ερώτημα Δεδομένων “SELECT FieldList From Table” Πρέπει να Είναι Απλό 
    ' Είσοδος Μεταβλητές:
    ' strConnectionString   	Το αλφαριθμητικό σύνδεσης
    ' strSelectCommand		Το ερώτημα SELECT
    '=====================================================================================
    Public Function Open(ByVal strConnectionString As String, _
                        ByVal strSelectCommand As String, _
                                 ByVal CommandType As CommandType) As Boolean
        ' Any earlier connection is closed and all data objects are disposed before new ones are
        ' built, so a second Open replaces the table, view and adapter. Controls bound to the old
        ' view stay on it and must be bound again with BindData after Open.
        Try
            '--------------------------------------------------------------------------------
            'Κλείσιμο, από προηγούμενο Open
            '--------------------------------------------------------------------------------
            If Not (objConnection Is Nothing) Then
                objConnection.Close()
            End If
            ' ReleaseDataObjects skips every failing Dispose. The first Open after construction
            ' therefore passes through it even though the placeholder adapter has no select
            ' command.
            ReleaseDataObjects()

            '--------------------------------------------------------------------------------
            'Δημιουργεί και ανοίγει Connection 
            '--------------------------------------------------------------------------------
            objConnection = New OleDbConnection(strConnectionString)
            ' Opening here is where a bad connection string or an unreachable database fails. The
            ' exception lands in the catch below, and Open returns False.
            objConnection.Open()

            '--------------------------------------------------------------------------------
            'Κατασκευάζει με DataAdapter DataSet 
            '--------------------------------------------------------------------------------
            objDataAdapter = New OleDbDataAdapter
            With objDataAdapter
                .SelectCommand = New OleDbCommand
                .SelectCommand.Connection = objConnection
                ' The CommandType parameter has the same name as the enum type and is passed
                ' straight to the select command. A caller can therefore give plain SQL text or
                ' the name of a stored procedure with the matching command type.
                .SelectCommand.CommandType = CommandType
                .SelectCommand.CommandText = strSelectCommand
            End With
            objDataSet = New DataSet
            ' Fill loads the rows into a table named "Recordset". MakeDataView, RsRefresh,
            ' RsUpdate and RsDelete all find the table by that name, so it must stay identical in
            ' all of them.
            objDataAdapter.Fill(objDataSet, "Recordset")

            '--------------------------------------------------------------------------------
            'Δημιουργία και ανανέωση του CommandBuilder 
            '--------------------------------------------------------------------------------
            objCommBuilder = New OleDbCommandBuilder(objDataAdapter)
            ' The command builder derives INSERT, UPDATE and DELETE commands from the SELECT's
            ' schema. That is why the query must read a single table and return its key column.
            ' RefreshSchema makes the builder reread that schema for this new select command.
            objCommBuilder.RefreshSchema()

            '--------------------------------------------------------------------------------
            'Κατασκευάζει το DataView 
            '--------------------------------------------------------------------------------
            MakeDataView()
            ' A fresh load has no pending added row, so the flag that decides whether RsUpdate
            ' refreshes starts False.
            _IsAddedNewRecord = False

            '--------------------------------------------------------------------------------
            'Μετακινεί CurrentRecord στην πρώτη εγγραφή μόνο αν υπάρχουν εγγραφές 
            '--------------------------------------------------------------------------------
            If Not (RsEmpty()) Then
                ' The move raises OnMoving and OnMoveComplete; with AutoUpdateAfterMove on, it
                ' calls RsUpdate, which finds no changes in freshly filled data. Errors inside
                ' RsMoveFirst and RsUpdate are caught there and reported through OnDataError, so
                ' Open still returns True after a successful load.
                RsMoveFirst()
            End If

            Return True

        Catch ex As Exception
            ' The fixed text and the exception message are separated by two line breaks. The other
            ' catch blocks in this class use the same layout for ErrorMsg.
            ErrorMsg = "Δεν μπορώ να ανοίξω τη σύνδεση με τη Βάση." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία Close
    ' Τερματισμός σύνδεσης με τη Βάση και απελευθέρωση δεδομένων
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Function Close() As Boolean
        Try
            '--------------------------------------------------------------------------------
            'Κλείνει το Connection μόνο αν δεν είναι Nothing
            '--------------------------------------------------------------------------------
            If Not (objConnection Is Nothing) Then
                ' The connection is closed before ReleaseDataObjects runs, so it is shut even when
                ' one of the later Dispose calls fails.
                objConnection.Close()
            End If
            '--------------------------------------------------------------------------------
            'Απελευθέρωση Αντικειμένων
            '--------------------------------------------------------------------------------
            ReleaseDataObjects()

            ' Failures inside ReleaseDataObjects never reach this catch, because its On Error
            ' Resume Next swallows them. The fields keep pointing at the disposed objects until
            ' the next Open replaces them.
            Return True
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να κλείσω τη σύνδεση με τη Βάση." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsRefresh
    ' Ενημερώνει αν έγιναν αλλαγές στη Βάση από άλλο χρήστη
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsRefresh()
        ' Clear empties every table of the DataSet. This throws away the rows and any changes not
        ' yet sent by RsUpdate, and then Fill reloads the rows with the same select command.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει το σύνολο δεδομένων πριν τη συμπλήρωση εγγραφών
            '--------------------------------------------------------------------------------
            objDataSet.Clear()
            ' Filling the existing "Recordset" table keeps the same DataTable, and its DefaultView
            ' is the same object. Controls bound to objDataView therefore stay bound across a
            ' refresh, and the view's sort and filter remain in place.
            objDataAdapter.Fill(objDataSet, "Recordset")

            '--------------------------------------------------------------------------------
            'Δημιουργώ το DataView αφού αλλάξει το Dataset
            '--------------------------------------------------------------------------------
            If Not (objDataView Is Nothing) Then
                ' Setting the field to Nothing only drops this reference. MakeDataView then
                ' assigns the table's DefaultView again and reapplies the three Allow flags.
                objDataView = Nothing
            End If
            MakeDataView()

            ' After a reload no row is pending as new, so the next RsUpdate will not trigger
            ' another refresh.
            _IsAddedNewRecord = False

        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να κάνω την ανανέωση των εγγραφών." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Δημιουργία DataView
    ' Ορίζει αν επιτρέπονται Εισαγωγή, Διόρθωση, Διαγραφή Εγγραφών
    ' Συνάρτηση MakeDataView
    '=====================================================================================
    Private Function MakeDataView() As Boolean
        Try
            objDataView = New DataView
            ' The table's DefaultView is used as the working view rather than a separate view.
            ' Sort and filter set through RsSort and RsFilter therefore live on that shared view;
            ' they survive RsRefresh but not Open, which builds a new table.
            objDataView = objDataSet.Tables("Recordset").DefaultView
            ' This is the only place the three permissions reach the view. With AllowNew False,
            ' the AddNew in RsAddNew fails; with AllowDelete False, the RemoveAt in RsDelete
            ' fails. Each failure ends in its method's catch.
            objDataView.AllowNew = AllowAdd
            objDataView.AllowEdit = AllowEdit
            objDataView.AllowDelete = AllowDelete
            Return True
        Catch ex As Exception
            ' A failure here, such as Fill not having produced a "Recordset" table, leaves
            ' objDataView as it was before the call.
            ErrorMsg = "Δεν μπορώ να δημιουργήσω το DataView." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsMode
    ' Επιστρέφει την κατάσταση της εγγραφής: Κανονική / Προσθήκη (AddNew) / Διόρθωση (Edit)
    '=====================================================================================
    Public Function RsMode() As EnumRsMode
        ' The empty check must come first, because indexing objDataView at RsPosition needs an
        ' existing row. With rows present, the flags of the current DataRowView decide the mode.
        If RsEmpty() = True Then
            Return EnumRsMode.Normal
        ElseIf (objDataView(RsPosition).IsNew = True) Then
            Return EnumRsMode.AddNew
        ElseIf (objDataView(RsPosition).IsEdit = True) Then
            Return EnumRsMode.Edit
        Else
            Return EnumRsMode.Normal
        End If
    End Function

    '=====================================================================================
    '                      Διαδικασία RsEmpty
    ' Επιστρέφει True αν δεν υπάρχουν εγγραφές 
    '=====================================================================================
    Public Function RsEmpty() As Boolean
        Try
            '--------------------------------------------------------------------------------
            'Έλεγχος πλήθους εγγραφών
            '--------------------------------------------------------------------------------
            If objDataView.Count > 0 Then
                Return False
            Else : Return True
            End If
            '--------------------------------------------------------------------------------
            'Σφάλμα
            '--------------------------------------------------------------------------------
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μετρήσω τις εγγραφές" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsPosition
    ' Επιστρέφει τη Θέση της Εγγραφής στο DataView
    '=====================================================================================
    Public Function RsPosition() As Integer
        ' The position belongs to the CurrencyManager that the parent form's BindingContext keeps
        ' for objDataView, so it is shared with every control bound through that form. It is an
        ' index into the sorted, filtered view, not into the table, and is -1 when the view has no
        ' rows. The control must sit on a form, since ParentForm is read directly.
        Return Me.ParentForm.BindingContext.Item(Me.objDataView).Position
    End Function

    '=====================================================================================
    '                      Διαδικασία RsCount
    ' Επιστροφή Αριθμού Εγγραφών στο DataView
    '=====================================================================================
    Public Function RsCount() As Integer
        '--------------------------------------------------------------------------------
        'Σε περίπτωση σφάλματος επιστρέφει μηδέν (0) 
        '--------------------------------------------------------------------------------
        Try
            ' This is the number of rows visible through the current filter, including a row
            ' pending from RsAddNew.
            Return objDataView.Count
        Catch
            ' Any exception here yields 0 silently, unlike most methods. ErrorMsg is not set and
            ' OnDataError is not raised.
            Return 0
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsFind
    ' Αναζήτηση εγγραφής με ζεύγη Πεδίο, Τιμή, με το ίδιο Filter και Sort του DataView
    ' Σε περίπτωση εύρεσης ορίζεται ως τρέχουσα εγγραφή (CurrentRecord)
    '=====================================================================================
    Public Function RsFind(ByVal ParamArray strSearchFieldsAndValues() As Object) As Boolean
        '--------------------------------------------------------------------------------
        'Δήλωση Μεταβλητών
        '--------------------------------------------------------------------------------
        Dim objFindDataView As DataView

        '--------------------------------------------------------------------------------
        'Δείκτες πεδίων και εγγραφών
        '--------------------------------------------------------------------------------
        Dim intIndexFieldsAndValues, I, C, intFieldIndex As Integer

        '--------------------------------------------------------------------------------
        'Δήλωση Μεταβλητών 
        '--------------------------------------------------------------------------------
        Dim varFieldValueTemp As Object
        Dim strSearchFields() As Object
        Dim varSearchValues() As Object
        Dim FoundMatch As Boolean
        Dim RowMatchs As Boolean

        '--------------------------------------------------------------------------------
        'Αρχική Τιμή 
        '--------------------------------------------------------------------------------
        intFieldIndex = 0
        ' intIndexFieldsAndValues ends as the index of the last field name. For RsFind("Name",
        ' "Jo", "Age", 30), the fields are {Name, Age}, the values are {"Jo", 30} and the index is
        ' 1, so each row is tested on fields 0 and 1. With no arguments the index stays -1, no
        ' field is tested, and no row can match.
        intIndexFieldsAndValues = -1

        ' Arguments alternate between field name and value. Odd 1-based positions are field names
        ' and grow the field array; even positions are stored in the value array at the same
        ' index, so each value lines up with the field before it.
        Try
            '--------------------------------------------------------------------------------
            ' Διαχωρισμός σε fields and values
            '--------------------------------------------------------------------------------
            For Each varFieldValueTemp In strSearchFieldsAndValues
                '--------------------------------------------------------------------------------
                'Αύξηση του μετρητή, αρχίζει από (1)    
                '--------------------------------------------------------------------------------
                intFieldIndex = intFieldIndex + 1
                '--------------------------------------------------------------------------------
                ' Τα μονά στοιχεία (1ο, 3ο, κλπ) είναι Fields
                '--------------------------------------------------------------------------------
                If intFieldIndex Mod 2 <> 0 Then
                    '------------------------------------------------
                    'Αύξηση του δείκτη πεδίων 
                    '------------------------------------------------
                    intIndexFieldsAndValues = intIndexFieldsAndValues + 1
                    '------------------------------------------------
                    'ReDim στον Πίνακα strSearchFields 
                    '------------------------------------------------
                    ReDim Preserve strSearchFields(intIndexFieldsAndValues)
                    '------------------------------------------------
                    'Εισαγωγή στον Πίνακα strSearchFields 
                    '------------------------------------------------
                    strSearchFields(intIndexFieldsAndValues) = varFieldValueTemp
                Else
                    '--------------------------------------------------------------------------------
                    'Τα ζυγά στοιχεία (2ο, 4ο, κλπ) είναι Values
                    '--------------------------------------------------------------------------------
                    '------------------------------------------------
                    'ReDim στον Πίνακα varSearchValues 
                    '------------------------------------------------
                    ReDim Preserve varSearchValues(intIndexFieldsAndValues)
                    '------------------------------------------------
                    'Εισαγωγή στον Πίνακα varSearchValues 
                    '------------------------------------------------
                    varSearchValues(intIndexFieldsAndValues) = varFieldValueTemp
                End If
            Next

            '--------------------------------------------------------------------------------
            'Δημιουργία  DataView 
            '--------------------------------------------------------------------------------
            objFindDataView = New DataView(objDataView.Table)
            ' A separate view over the same table, with the same RowFilter and Sort, lists rows in
            ' the same order as objDataView. A position found here is therefore also the row's
            ' position in the main view, and the user's current row stays put during the scan.
            objFindDataView.RowFilter = objDataView.RowFilter
            objFindDataView.Sort = objDataView.Sort

            '--------------------------------------------------------------------------------
            'Μηδενισμός 
            '--------------------------------------------------------------------------------        
            FoundMatch = False

            '--------------------------------------------------------------------------------
            'Θέση του FindDataView πριν την πρώτη εγγραφή
            '--------------------------------------------------------------------------------
            Me.ParentForm.BindingContext(objFindDataView).Position = -1

            '--------------------------------------------------------------------------------
            'Σάρωση από την πρώτη (0) έως την τελευταία εγγραφή του FindDataView
            '--------------------------------------------------------------------------------
            For I = 0 To objFindDataView.Count - 1

                '--------------------------------------------------------------------------------
                'Τρέχουσα θέση του FindDataView
                '--------------------------------------------------------------------------------
                C = ParentForm.BindingContext(objFindDataView).Position

                '--------------------------------------------------------------------------------
                'Αρχικές τιμές για την εγγραφή
                '--------------------------------------------------------------------------------
                RowMatchs = True
                ' The row tested is read from the find view's binding position into C, not from I.
                ' That position is set to -1 before the loop, which the binding manager turns into
                ' the first row, and it advances by one after each non-matching row. FoundMatch is
                ' reset for each row and becomes True only when a searched field holds a non-null
                ' value.
                FoundMatch = False

                '--------------------------------------------------------------------------------
                'Σάρωση όλων των πεδίων αναζήτησης
                '--------------------------------------------------------------------------------
                For intFieldIndex = 0 To intIndexFieldsAndValues
                    '--------------------------------------------------------------------------------
                    'Έλεγχος αν το πεδίο έχει τιμή 
                    '--------------------------------------------------------------------------------
                    If objFindDataView.Item(C) _
                                .Item(strSearchFields(intFieldIndex)) Is DBNull.Value = False Then

                        ' A DBNull in any searched field rejects the row at once. String columns
                        ' go to CompareString, and the search value is converted to String on the
                        ' way. Other column types use the late-bound = that Option Strict Off
                        ' allows, so a search value of 30 matches an Integer column holding 30.
                        FoundMatch = True

                        '--------------------------------------------------------------------------------
                        ' Για πεδία τύπου String γίνεται σύγκριση με την CompareString
                        '--------------------------------------------------------------------------------
                        If objFindDataView(C).Item(strSearchFields(intFieldIndex)) _
                                    .GetType().ToString() = "System.String" Then
                            '--------------------------------------------------------------------------------
                            'Σύγκριση συμβολοσειρών σύμφωνα με FindTypeForString και MatchCaseForString
                            '--------------------------------------------------------------------------------
                            RowMatchs = RowMatchs And CompareString(CType(objFindDataView(C) _
                                    .Item(strSearchFields(intFieldIndex)), String), varSearchValues(intFieldIndex))
                        Else
                            '--------------------------------------------------------------------------------
                            'Σύγκριση ισότητας για πεδία που δεν είναι String
                            '--------------------------------------------------------------------------------
                            RowMatchs = RowMatchs And (objFindDataView(C) _
                               .Item(strSearchFields(intFieldIndex)) = varSearchValues(intFieldIndex))
                        End If
                    Else
                        '--------------------------------------------------------------------------------
                        ' Πεδίο null - δεν μπορεί να ταιριάζει
                        '--------------------------------------------------------------------------------
                        RowMatchs = False

                        '--------------------------------------------------------------------------------
                        'Έξοδος από For -next
                        '--------------------------------------------------------------------------------
                        Exit For
                    End If
                Next

                '--------------------------------------------------------------------------------
                ' Αν βρέθηκε εγγραφή ταίριασμα
                '--------------------------------------------------------------------------------
                If RowMatchs And FoundMatch Then
                    '--------------------------------------------------------------------------------
                    'Event OnMoving - δυνατότητα ακύρωσης της μετακίνησης
                    '--------------------------------------------------------------------------------
                    CancelMove = False
                    ' CancelMove is reset and passed ByRef, so a handler's change lands in the
                    ' public field. A cancelled find returns True, reporting that a match exists,
                    ' while the current row stays where it was.
                    RaiseEvent OnMoving(MovingDirectionEnum.FindRec, CancelMove)
                    If CancelMove = True Then
                        Return True
                    End If

                    '--------------------------------------------------------------------------------
                    'Η τρέχουσα εγγραφή γίνεται η εγγραφή που βρέθηκε
                    '--------------------------------------------------------------------------------
                    ParentForm.BindingContext(objDataView).Position = ParentForm.BindingContext(objFindDataView).Position
                    ' Copying the position only works because both views share filter and sort.
                    ' The main view's binding manager moves, so bound controls show the found row.
                    ' Unlike the Move methods, RsFind runs no RsUpdate and raises no
                    ' OnMoveComplete.
                    FoundMatch = True

                    '--------------------------------------------------------------------------------
                    'Έξοδος από For -next
                    '--------------------------------------------------------------------------------
                    Exit For
                End If

                '--------------------------------------------------------------------------------
                'Επόμενη εγγραφή του FindDataView
                '--------------------------------------------------------------------------------
                ParentForm.BindingContext(objFindDataView).Position += 1
            Next

            '--------------------------------------------------------------------------------
            'Επιστροφή τιμής FoundMatch
            '--------------------------------------------------------------------------------
            ' Both are True only when the scan stopped on a matching row.
            Return RowMatchs And FoundMatch

            '--------------------------------------------------------------------------------
            'Σφάλματα
            '--------------------------------------------------------------------------------
        Catch ex As Exception
            ' Failures such as a field name the table does not have end here, and RsFind returns
            ' False.
            ErrorMsg = "Δεν μπορώ να βρω την εγγραφή." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            '--------------------------------------------------------------------------------
            'Επιστροφή False
            '--------------------------------------------------------------------------------
            Return False
        Finally
            '--------------------------------------------------------------------------------
            'Cleanup the temp FindDataView
            '--------------------------------------------------------------------------------
            objFindDataView.Dispose()
        End Try
    End Function

    '=====================================================================================
    '                      Function RsSort
    ' Ταξινομεί την DataView (through the SortText) με βάση ένα ή περισσότερα Πεδία
    ' Είσοδος Μεταβλητές:
    ' strKeyFields   		μεταβλητός αριθμός ονομάτων πεδίων
    '=====================================================================================
    Public Function RsSort(ByVal ParamArray strKeyFields() As String) As Boolean
        '--------------------------------------------------------------------------------
        ' Δήλωση μεταβλητών
        '--------------------------------------------------------------------------------
        'Το τρέχον πεδίο ταξινόμησης
        Dim strTempKey As String = ""
        'Το αλφαριθμητικό Sort
        Dim strSort As String = ""

        ' Field names are joined with commas in the order given, so RsSort("Name", "Age DESC")
        ' sets the sort to "Name,Age DESC". Each item may carry ASC or DESC, as DataView.Sort
        ' accepts.
        Try
            '--------------------------------------------------------------------------------
            ' Δημιουργία του αλφαριθμητικού Sort από τα πεδία
            '--------------------------------------------------------------------------------
            For Each strTempKey In strKeyFields
                '--------------------------------------------------------------------------------
                'Τα πεδία χωρίζονται με κόμμα
                '--------------------------------------------------------------------------------
                strSort = If(strSort = "", strTempKey, strSort & "," & strTempKey)
            Next

            '--------------------------------------------------------------------------------
            'Ταξινόμηση μόνο αν το Sort δεν είναι κενό
            '--------------------------------------------------------------------------------
            If Len(Trim(strSort)) > 0 Then
                ' A blank result, from no arguments or only spaces, leaves the current sort and
                ' SortText unchanged, and the method still returns True. An unknown column makes
                ' the DataView throw, which ends in the catch with False and leaves SortText
                ' untouched.
                objDataView.Sort = strSort
                _SortText = strSort
            End If

            '--------------------------------------------------------------------------------
            'Επιστροφή - Επιτυχία
            '--------------------------------------------------------------------------------
            Return True

        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να ταξινομήσω τις εγγραφές" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsFilter
    ' Φιλτράρει στη DataView (through the FilterText) τις εγγραφές
    ' Είσοδος Μεταβλητές:
    ' strFilter   		Το φίλτρο
    '=====================================================================================
    Public Function RsFilter(ByVal strFilter As String) As Boolean
        Try
            '--------------------------------------------------------------------------------
            'Φιλτράρει στο  DataView (through the FilterText) τις εγγραφές
            '--------------------------------------------------------------------------------
            objDataView.RowFilter = strFilter
            ' FilterText is updated only after the DataView accepted the expression, so a
            ' malformed filter leaves the old FilterText in place. An empty string removes the
            ' filter, and RsEmpty and RsCount then see every row again.
            _FilterText = strFilter

            '--------------------------------------------------------------------------------
            'Επιστροφή - Επιτυχία
            '--------------------------------------------------------------------------------
            Return True

        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να φιλτράρω τις εγγραφές" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsGotoRecord
    ' Η τρέχουσα εγγραφή ορίζεται σε δοσμένη Θέση
    ' Είσοδος Μεταβλητή:
    ' NewPosition   	Νέα Θέση της εγγραφής
    '=====================================================================================
    Public Function RsGotoRecord(ByVal NewPosition As Integer) As Boolean
        Try
            ' OnMoving is raised before the position is checked, so a handler can veto any
            ' request. A veto returns False without saving or moving.
            CancelMove = False
            RaiseEvent OnMoving(MovingDirectionEnum.GotoRec, CancelMove)
            If CancelMove = True Then
                Return False
            End If
            '--------------------------------------------------------------------------------
            'Μετακίνηση μόνο αν η NewPosition δεν είναι αρνητική
            '--------------------------------------------------------------------------------
            If NewPosition >= 0 Then
                ' A negative position skips the save and the move and raises no OnMoveComplete,
                ' but still returns True. A position past the end is kept at the last index by the
                ' binding manager, so RsGotoRecord(99) on 10 visible rows lands on index 9.
                If AutoUpdateAfterMove Then RsUpdate()
                If Not (RsEmpty()) Then
                    ' The position counts rows of the sorted, filtered view, so the same number
                    ' can mean a different row after RsSort or RsFilter.
                    Me.ParentForm.BindingContext.Item(Me.objDataView).Position = NewPosition
                End If
                '--------------------------------------------------------------------------------
                'Event OnMoveComplete
                '--------------------------------------------------------------------------------
                RaiseEvent OnMoveComplete()
            End If
            Return True
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μεταβώ στη θέση " & NewPosition & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsMoveNext
    ' Μετακίνηση στην επόμενη εγγραφή
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsMoveNext()
        Try
            '--------------------------------------------------------------------------------
            'Event OnMoving - δυνατότητα ακύρωσης της μετακίνησης
            '--------------------------------------------------------------------------------
            CancelMove = False
            ' The order is fixed: reset CancelMove, raise OnMoving, save with RsUpdate when
            ' AutoUpdateAfterMove is set, move, then raise OnMoveComplete. RsMovePrevious,
            ' RsMoveFirst and RsMoveLast follow the same sequence with their own direction value.
            RaiseEvent OnMoving(MovingDirectionEnum.NextRec, CancelMove)
            If CancelMove = True Then
                Exit Sub
            End If
            ' RsUpdate runs before the move, so the edit in bound controls is committed and sent
            ' while its row is still current. If the save included a row from RsAddNew and
            ' RefreshAfterInsert is on, the table is reloaded first, and the step starts from the
            ' position the binding manager holds after the reload.
            If AutoUpdateAfterMove Then RsUpdate()
            If Not (RsEmpty()) Then
                ' On the last row the binding manager keeps Position at Count - 1. Next there
                ' still raises OnMoveComplete, but the current row does not change.
                Me.ParentForm.BindingContext.Item(Me.objDataView).Position += 1
            End If

            '--------------------------------------------------------------------------------
            'Event OnMoveComplete
            '--------------------------------------------------------------------------------
            RaiseEvent OnMoveComplete()
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μεταβώ στην επόμενη εγγραφή " & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία RsMovePrevious
    ' Μετακίνηση στην προηγούμενη εγγραφή
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsMovePrevious()
        Try
            '--------------------------------------------------------------------------------
            'Event OnMoving - δυνατότητα ακύρωσης της μετακίνησης
            '--------------------------------------------------------------------------------
            CancelMove = False
            ' Handlers see PreviousRec and can cancel; a cancelled move raises neither the save
            ' nor OnMoveComplete.
            RaiseEvent OnMoving(MovingDirectionEnum.PreviousRec, CancelMove)
            If CancelMove = True Then
                Exit Sub
            End If

            ' Errors inside RsUpdate are caught there and raise OnDataError, so the move below
            ' proceeds even when the save failed.
            If AutoUpdateAfterMove Then RsUpdate()
            If Not (RsEmpty()) Then
                ' At the first row, Position stays at 0, because the binding manager does not go
                ' below zero.
                Me.ParentForm.BindingContext.Item(Me.objDataView).Position -= 1
            End If
            '--------------------------------------------------------------------------------
            'Event OnMoveComplete
            '--------------------------------------------------------------------------------
            RaiseEvent OnMoveComplete()
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μεταβώ στην προηγούμενη εγγραφή " & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία RsMoveFirst
    ' Μετακίνηση στην πρώτη εγγραφή
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsMoveFirst()
        Try
            '--------------------------------------------------------------------------------
            'Event OnMoving - δυνατότητα ακύρωσης της μετακίνησης
            '--------------------------------------------------------------------------------
            CancelMove = False
            ' Handlers see FirstRec here, including the call Open makes after loading data.
            RaiseEvent OnMoving(MovingDirectionEnum.FirstRec, CancelMove)
            If CancelMove = True Then
                Exit Sub
            End If

            If AutoUpdateAfterMove Then RsUpdate()
            If Not (RsEmpty()) Then
                ' Position 0 is the first row of the sorted, filtered view, which need not be the
                ' first row stored in the table.
                Me.ParentForm.BindingContext.Item(Me.objDataView).Position = 0
            End If
            '--------------------------------------------------------------------------------
            'Event OnMoveComplete
            '--------------------------------------------------------------------------------
            RaiseEvent OnMoveComplete()
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μεταβώ στην πρώτη εγγραφή " & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία RsMoveLast
    ' Μετακίνηση στην τελευταία εγγραφή
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsMoveLast()
        Try
            '--------------------------------------------------------------------------------
            'Event OnMoving - δυνατότητα ακύρωσης της μετακίνησης
            '--------------------------------------------------------------------------------
            CancelMove = False
            ' Handlers see LastRec and can cancel before any save or move happens.
            RaiseEvent OnMoving(MovingDirectionEnum.LastRec, CancelMove)
            If CancelMove = True Then
                Exit Sub
            End If

            If AutoUpdateAfterMove Then RsUpdate()
            If Not (RsEmpty()) Then
                ' RsCount - 1 is the last index of the filtered view; with 10 visible rows that is
                ' 9. The RsEmpty check keeps this line from running when Count is 0.
                Me.ParentForm.BindingContext.Item(Me.objDataView).Position = RsCount() - 1
            End If
            '--------------------------------------------------------------------------------
            'Event OnMoveComplete
            '--------------------------------------------------------------------------------
            RaiseEvent OnMoveComplete()
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να μεταβώ στην τελευταία εγγραφή " & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                   Επιστρέφει την Μέγιστη Τιμή  RsGetMaxValue 
    '    Είσοδος Μεταβλητές:
    '    strFieldName   		Το Πεδίο αναζήτησης
    '                    Η Μέγιστη τιμή στη στήλη 
    '=====================================================================================
    Public Function RsGetMaxValue(ByVal strFieldName As String) As Long
        '$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$
        '   Δήλωση μεταβλητών
        '$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$
        Dim objTmpDataView As DataView
        ' The early check uses the filtered objDataView, but the search below runs over all rows
        ' of table 0. A filter that hides every row therefore returns 0 even when the table holds
        ' values.
        If objDataView.Count = 0 Then Return 0
        Try
            objTmpDataView = New DataView(objDataSet.Tables(0))
            ' Sorting a new, unfiltered view ascending on the field puts the largest value last:
            ' values 3, 7, 5 sort to 3, 5, 7, and 7 is returned. DBNull sorts before other values,
            ' so it is picked only when every value is null. In that case the conversion to Long
            ' fails and the result is -1.
            objTmpDataView.Sort = strFieldName

            '--------------------------------------------------------------------------------
            ' Επιστροφή τιμής αποτελέσματος
            '--------------------------------------------------------------------------------
            Return CType(objTmpDataView(objTmpDataView.Count - 1)(strFieldName), Long)
            '################################################################################
            'Exception
            '################################################################################
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να βρώ τη μέγιστη καταχωρημένη τιμή του πεδίου " & strFieldName & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            ' -1 marks a failure, such as an unknown field or a value that cannot become a Long,
            ' while 0 marks an empty view. Both numbers can also be genuine maximums of the
            ' column.
            Return -1
        Finally
            objTmpDataView.Dispose()
        End Try
    End Function

    '=====================================================================================
    '      Επιστρέφει όλες τις διπλές τιμές για το συγκεκριμένο πεδίο  RsFindDuplicates
    ' Είσοδος Μεταβλητές:
    ' FieldName   					Το Πεδίο αναζήτησης
    '=====================================================================================
    Public Function RsFindDuplicates(ByVal FieldName As String) As Object()
        '$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$
        '   Δήλωση μεταβλητών
        '$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$$
        Dim objDVTemp As DataView
        Dim X1, X2 As Integer
        Dim varValue1, varValue2 As Object
        Dim FoundMatch As Boolean
        Dim varReturnDups() As Object
        Dim intfound As Integer
        ' An empty filtered view returns Nothing at once. Otherwise the scan below covers all rows
        ' of table 0, regardless of RsFilter.
        If objDataView.Count = 0 Then Return Nothing

        '--------------------------------------------------------------------------------
        'Init
        '--------------------------------------------------------------------------------
        intfound = -1
        Try
            ' The view is built over table 0 with no filter or sort, so rows are visited in table
            ' order.
            objDVTemp = New DataView(objDataSet.Tables(0))
            'Πλήθος εγγραφών
            X2 = objDVTemp.Count
            '--------------------------------------------------------------------------------
            ' Έλεγχος κάθε εγγραφής
            '--------------------------------------------------------------------------------
            For X1 = 0 To X2 - 1
                ' The outer loop's bound is fixed at X2 - 1 when the loop starts. Reusing X2 as
                ' the inner counter below therefore does not change how many rows the outer loop
                ' visits.
                varValue1 = objDVTemp(X1)(FieldName)
                ' DBNull values are skipped on both sides, so rows holding null are never reported
                ' as duplicates of each other.
                If varValue1 IsNot DBNull.Value Then
                    FoundMatch = False
                    '--------------------------------------------------------------------------
                    'Η τιμή έχει ήδη βρεθεί ως διπλή;
                    '--------------------------------------------------------------------------
                    If intfound > -1 Then If Array.IndexOf(varReturnDups, varValue1) >= 0 Then FoundMatch = True
                    '--------------------------------------------------------------------------
                    ' Αν δεν έχει εντοπιστεί, εκτελεί τον έλεγχο
                    '--------------------------------------------------------------------------
                    If Not FoundMatch Then
                        ' Each non-null value not already reported is compared with every other
                        ' row. For values A, B, A, C, B the result is {A, B}, each duplicated
                        ' value listed once in the order of its first row. The work grows with the
                        ' square of the row count: 1,000 rows mean about a million comparisons.
                        For X2 = 0 To objDVTemp.Count - 1
                            If X1 <> X2 Then
                                varValue2 = objDVTemp(X2)(FieldName)
                                If varValue2 IsNot DBNull.Value Then
                                    ' The match test uses the late-bound = allowed by Option
                                    ' Strict Off. The already-reported test uses Array.IndexOf,
                                    ' which relies on the boxed values' Equals.
                                    If varValue2 = varValue1 Then
                                        FoundMatch = False
                                        If intfound > -1 Then
                                            If Array.IndexOf(varReturnDups, varValue1) >= 0 Then
                                                FoundMatch = True
                                            End If
                                        End If
                                        If Not FoundMatch Then
                                            intfound = intfound + 1
                                            ReDim Preserve varReturnDups(intfound)
                                            ' The result array grows by one element for each newly
                                            ' found duplicate value. If none is found, intfound
                                            ' stays -1 and the method returns Nothing.
                                            varReturnDups(intfound) = varValue1
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            Next
            '--------------------------------------------------------------------------------
            ' Επιστρέφει τα αποτελέσματα
            '--------------------------------------------------------------------------------
            If intfound > -1 Then Return varReturnDups
            Return Nothing

            '################################################################################
            'Catch
            '################################################################################
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να βρώ διπλές τιμές για το πεδίο : " & FieldName & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return Nothing
            '##################################################################################
            'ALWAYS
            '##################################################################################
        Finally
            objDVTemp.Dispose()
        End Try
    End Function
#End Region

#Region "Navigator (Button) Click Movements Actions"
    '--------------------------------------------------------------------------------
    ' Event Occurs Click And Call Procedures Movements
    '--------------------------------------------------------------------------------
    ' END Last Record
    '--------------------------------------------------------------------------------
    Private Sub BtnLast_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles BtnLast.Click
        ' Each navigation button only forwards to its Rs method, so clicks get the same OnMoving
        ' veto, auto-save and OnMoveComplete as calls from code.
        RsMoveLast()
    End Sub

    '--------------------------------------------------------------------------------
    '  Click → Next Record
    '--------------------------------------------------------------------------------
    Private Sub BtnNext_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles BtnNext.Click
        ' Clicking Next on the last row raises both events but does not change the row.
        RsMoveNext()
    End Sub

    '--------------------------------------------------------------------------------
    '  ←  Click Previous Record 
    '--------------------------------------------------------------------------------
    Private Sub BtnPrevious_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles BtnPrevious.Click
        RsMovePrevious()
    End Sub

    '--------------------------------------------------------------------------------
    '  HOME Click First Record
    '--------------------------------------------------------------------------------
    Private Sub BtnFirst_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles BtnFirst.Click
        RsMoveFirst()
    End Sub
#End Region

#Region "BindingData - Between Data Control And Components"
    '=====================================================================================
    '                           Διαδικασία Δέσμευσης στοιχείων BindData
    'Είσοδος Μεταβλητές του TextBox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    '*************************************************************************************
    '                       Bind a TextBox - Bind σε ένα TextBox
    '*************************************************************************************
    Public Overloads Sub BindData(ByRef txtbox As TextBox, _
                                  ByVal objBinding As Binding)

        ' Clearing DataBindings removes every existing binding on the text box, not just one for a
        ' given property. After this overload the control holds exactly the Binding passed in,
        ' whatever data source that Binding names.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            txtbox.DataBindings.Clear()
            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο TextBox
            '--------------------------------------------------------------------------------
            txtbox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το TextBox: " & txtbox.Name _
                    & " με το binding" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try

    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData
    '*************************************************************************************
    '                   Bind TextBox - Δέσμευση του TextBox σε πεδίο
    'Είσοδος Μεταβλητές του TextBox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef txtbox As TextBox, _
                                ByVal strField As String)
        ' The Text property is bound to the column of objDataView, so the text box follows the
        ' current row moved by the Rs methods. Binding must happen after Open, because Open
        ' creates a new view and older bindings stay on the old one.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            txtbox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο TextBox
            '--------------------------------------------------------------------------------
            txtbox.DataBindings.Add("text", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το TextBox: " & txtbox.Name & " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try

    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData
    '*************************************************************************************
    '                   Bind ComboBox - Δέσμευση του στοιχείου ComboBox
    'Είσοδος Μεταβλητές του ComboBox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef cboBox As ComboBox, _
                                  ByVal objBinding As Binding)

        ' The passed Binding replaces all earlier bindings of the combo. Its data source decides
        ' which binding manager the combo follows, which may differ from the one the Rs methods
        ' move.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            cboBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο ComboBox
            '--------------------------------------------------------------------------------
            cboBox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το ComboBox: " & cboBox.Name & " με το binding" _
                       & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '       Διαδικασία Δέσμευσης στοιχείων BindData - Bind ComboBox - Δέσμευση του στοιχείου
    'Είσοδος Μεταβλητές του ComboBox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef cboBox As ComboBox, _
                            ByVal strField As String)
        ' SelectedValue is bound, so the combo needs its own list and ValueMember for the column's
        ' value to select an item. Earlier bindings are cleared first.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            cboBox.DataBindings.Clear()
            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο ComboBox
            '--------------------------------------------------------------------------------
            cboBox.DataBindings.Add("SelectedValue", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το ComboBox: " & cboBox.Name & " με το πεδίο " & strField _
                & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData 
    '*************************************************************************************
    '                  Bind a ListBox - Δέσμευση στοιχείων Listbox
    'Είσοδος Μεταβλητές του Listbox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef LstBox As ListBox, _
                                  ByVal objBinding As Binding)

        ' The caller's Binding replaces every earlier binding of the list box, and its own data
        ' source decides which current row the list box follows.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            LstBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο ListBox
            '--------------------------------------------------------------------------------
            LstBox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το ListBox: " & LstBox.Name & _
            " με το binding" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '       Διαδικασία Δέσμευσης στοιχείων BindData με το ListBox - Δέσμευση στοιχείων Listbox
    'Είσοδος Μεταβλητές του Listbox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef LstBox As ListBox, _
                        ByVal strField As String)
        ' As with the combo, binding SelectedValue needs the list box to have a list and
        ' ValueMember for the column's value to select an entry.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            LstBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο ListBox
            '--------------------------------------------------------------------------------
            LstBox.DataBindings.Add("SelectedValue", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το Listbox: " & LstBox.Name & " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData με το CheckedListBox 
    'Είσοδος Μεταβλητές του CheckedListBox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef ChkLstBox As CheckedListBox, _
                                  ByVal objBinding As Binding)
        ' Any earlier bindings of the CheckedListBox are removed, and only the given Binding
        ' remains.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            ChkLstBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο CheckedListBox
            '--------------------------------------------------------------------------------
            ChkLstBox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το CheckedListBox: " & ChkLstBox.Name & " με το binding" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '       Διαδικασία Δέσμευσης στοιχείων BindData με το CheckedListBox - Δέσμευση στοιχείων CheckedListbox
    'Είσοδος Μεταβλητές του CheckedListbox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef ChkLstBox As CheckedListBox, _
                        ByVal strField As String)

        ' SelectedValue is bound here too, so the CheckedListBox's own list and ValueMember decide
        ' which entry the column's value selects.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            ChkLstBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο CheckedListBox
            '--------------------------------------------------------------------------------
            ChkLstBox.DataBindings.Add("SelectedValue", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το CheckedListbox: " & ChkLstBox.Name _
            & " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία BindData για CheckBox 
    'Είσοδος Μεταβλητές του CheckBox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef ChkBox As CheckBox, _
                                  ByVal objBinding As Binding)
        ' The given Binding becomes the check box's only binding and may target any property, such
        ' as Checked or CheckState.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            ChkBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο CheckBox
            '--------------------------------------------------------------------------------
            ChkBox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το CheckBox: " & ChkBox.Name & _
                       " με το binding" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '       Διαδικασία Δέσμευσης στοιχείων BindData με το CheckBox
    'Είσοδος Μεταβλητές του CheckBox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef ChkBox As CheckBox, _
                                  ByVal strField As String)
        ' Checked is a Boolean property, so the column is expected to supply values that convert
        ' to Boolean for each row the view moves to.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            ChkBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο CheckBox
            '--------------------------------------------------------------------------------
            ChkBox.DataBindings.Add("Checked", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το Checkbox: " & ChkBox.Name _
                       & " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία BindData για RadioButton 
    'Είσοδος Μεταβλητές του RadioButton
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef RdButton As RadioButton, _
                                  ByVal objBinding As Binding)

        ' The given Binding becomes the radio button's only binding, after earlier ones are
        ' cleared.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            RdButton.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο RadioButton
            '--------------------------------------------------------------------------------
            RdButton.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το RadioButton: " & RdButton.Name & " με το binding" _
                       & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData με το RadioButton 
    '=====================================================================================
    Public Overloads Sub BindData(ByRef RdButton As RadioButton, _
                        ByVal strField As String)
        ' Checked is bound to the column, so the radio button is checked or cleared as the current
        ' row of objDataView changes.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            RdButton.DataBindings.Clear()
            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο RadioButton
            '--------------------------------------------------------------------------------
            RdButton.DataBindings.Add("Checked", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το RadioButton: " & RdButton.Name & " με το πεδίο " & strField _
            & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData για PictureBox 
    'Είσοδος Μεταβλητές του PictureBox
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef picBox As PictureBox, _
                                  ByVal objBinding As Binding)

        ' The given Binding becomes the picture box's only binding; any formatting or parsing it
        ' needs must be set on that Binding by the caller.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            picBox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο PictureBox
            '--------------------------------------------------------------------------------
            picBox.DataBindings.Add(objBinding)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το PictureBox: " & picBox.Name & " με το binding" _
                       & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία Δέσμευσης στοιχείων BindData για PictureBox 
    'Είσοδος Μεταβλητές του PictureBox
    'strField = Το πεδίο της Όψης Δεδομένων (DataView)
    '=====================================================================================
    Public Overloads Sub BindData(ByRef Picbox As PictureBox, _
                        ByVal strField As String)

        ' Image is bound straight to the column, so the column must supply a value the Image
        ' property accepts for every row that becomes current.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            Picbox.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο PictureBox
            '--------------------------------------------------------------------------------
            Picbox.DataBindings.Add("Image", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το PictureBox: " & Picbox.Name & _
            " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία BindData για DateTimePicker 
    'Είσοδος Μεταβλητές του DateTimePicker
    'objBinding = Αντικείμενο Binding
    '=====================================================================================
    Public Overloads Sub BindData(ByRef DtTimePicker As DateTimePicker, _
                                  ByVal objBinding As Binding)

        ' The given Binding replaces all earlier bindings on the picker, so format and parse
        ' handlers must already be attached to it.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            DtTimePicker.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη του Binding στο DateTimePicker
            '--------------------------------------------------------------------------------
            DtTimePicker.DataBindings.Add(objBinding)

        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το DateTimePicker: " & DtTimePicker.Name & _
            " με το binding" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία BindData για DateTimePicker 
    '=====================================================================================
    Public Overloads Sub BindData(ByRef DtTimePicker As DateTimePicker, _
                        ByVal strField As String)
        ' Value is bound to the column, so the picker shows the date of the current row and writes
        ' a changed date back into it.
        Try
            '--------------------------------------------------------------------------------
            'Καθαρίζει οποιοδήποτε προηγούμενο αντικείμενο binding, 
            'δηλαδή τα προηγούμενα DataBinding
            '--------------------------------------------------------------------------------
            DtTimePicker.DataBindings.Clear()

            '--------------------------------------------------------------------------------
            ' Προσθήκη DataBinding στο DateTimePicker
            '--------------------------------------------------------------------------------
            DtTimePicker.DataBindings.Add("Value", Me.objDataView, strField)
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να συνδέσω το DateTimePicker: " & DtTimePicker.Name _
                     & " με το πεδίο " & strField & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub
#End Region

#Region "Add New Data Record (Προσθήκη Νέας Εγγραφής)"
    '=====================================================================================
    '                      Διαδικασία RsAddNew
    ' Προσθήκη Νέας Εγγραφής στο DataView
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Function RsAddNew() As Boolean
        Try
            '--------------------------------------------------------------------------------
            ' Event OnMoving - δυνατότητα ακύρωσης της προσθήκης
            '--------------------------------------------------------------------------------
            CancelMove = False
            ' A handler can veto the add through CancelMove. A vetoed or failed add returns False
            ' and leaves _IsAddedNewRecord unchanged.
            RaiseEvent OnMoving(MovingDirectionEnum.AddNewRec, CancelMove)
            If CancelMove = True Then
                Return False
            End If

            '--------------------------------------------------------------------------------
            'Προσθήκη νέας κενής εγγραφής στο DataView
            '--------------------------------------------------------------------------------
            Me.ParentForm.BindingContext.Item(Me.objDataView).AddNew()

            '--------------------------------------------------------------------------------
            'Όταν προστέθηκε νέα εγγραφή θέσε ως True
            'Θα χρησιμοποιηθεί στο RsUpdate για να αποφασίσει αν θα κάνει RsRefresh
            '--------------------------------------------------------------------------------
            _IsAddedNewRecord = True
            ' AddNew on the binding manager appends a blank row and makes it current. The row is
            ' committed only when RsUpdate calls EndCurrentEdit, or dropped by RsCancelUpdate. The
            ' flag set just before this tells RsUpdate to reload when RefreshAfterInsert is on.
            Return True
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να προσθέσω νέα εγγραφή" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return False
        End Try
    End Function

    '=====================================================================================
    '                      Διαδικασία RsUpdate
    ' Ενημερώνει (Update) τη Βάση με τις αλλαγές του DataSet (HasChanges)
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsUpdate()
        ' EndCurrentEdit must come first. It moves the values typed into bound controls from the
        ' pending edit into the row, and only then does HasChanges see the row as added or
        ' modified.
        Try
            '--------------------------------------------------------------------------------
            'Ολοκλήρωση της επεξεργασίας
            '--------------------------------------------------------------------------------
            Me.ParentForm.BindingContext.Item(objDataView).EndCurrentEdit()

            '--------------------------------------------------------------------------------
            'Εφαρμογή Update αν υπάρχουν αλλαγές
            '--------------------------------------------------------------------------------
            If objDataSet.HasChanges() Then
                ' The adapter sends the inserts, updates and deletes built by the command builder
                ' for every changed row of "Recordset", not just the current one. If Update
                ' throws, the rows not yet sent keep their changed state for a later attempt.
                objDataAdapter.Update(objDataSet, "Recordset")
                objDataSet.AcceptChanges()
            End If

            '--------------------------------------------------------------------------------
            'Ανανέωση αν ορίστηκε RefreshAfterInsert και προστέθηκε νέα εγγραφή
            '--------------------------------------------------------------------------------
            If RefreshAfterInsert And _IsAddedNewRecord = True Then
                ' The reload runs only when RefreshAfterInsert is True and a row was added since
                ' the last Open, RsRefresh, RsUpdate, RsCancelUpdate or RsDelete. A plain edit is
                ' saved without reloading.
                RsRefresh()
            End If

            ' The flag is cleared after a successful save, whether or not a refresh ran. When
            ' Update throws, this line is skipped and the flag stays set for the next RsUpdate.
            Me._IsAddedNewRecord = False
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να αποθηκεύσω τις αλλαγές στη Βάση" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία RsCancelUpdate
    ' Ακύρωση των αλλαγών που δεν ολοκληρώθηκαν
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsCancelUpdate()
        Try
            '--------------------------------------------------------------------------------
            ' Ακύρωση της επεξεργασίας
            '--------------------------------------------------------------------------------
            Me.ParentForm.BindingContext.Item(Me.objDataView).CancelCurrentEdit()
            ' CancelCurrentEdit drops the pending edit of the current row. A row just added by
            ' RsAddNew and not yet committed is removed. Changes already committed by
            ' EndCurrentEdit but not yet saved are not undone, since they stay in the DataSet.
            Me._IsAddedNewRecord = False
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να κάνω ακύρωση των αλλαγών" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub

    '=====================================================================================
    '                      Διαδικασία RsDelete
    ' Διαγράφει την τρέχουσα εγγραφή (CurrentRecord) από τη Βάση
    ' Είσοδος Μεταβλητές:
    ' Καμία μεταβλητή
    '=====================================================================================
    Public Sub RsDelete()
        ' The current row is removed at RsPosition and sent to the database at once. No OnMoving
        ' is raised. Because Update processes every changed row, any other pending changes are
        ' saved in the same call. On an empty view the position is -1, and the removal fails into
        ' the catch.
        Try
            '--------------------------------------------------------------------------------
            ' Διαγραφή της εγγραφής στην τρέχουσα θέση
            '--------------------------------------------------------------------------------
            Me.ParentForm.BindingContext.Item(Me.objDataView).RemoveAt(Me.RsPosition)
            '--------------------------------------------------------------------------------
            'Εφαρμογή Update
            '--------------------------------------------------------------------------------
            objDataAdapter.Update(objDataSet, "Recordset")
            ' Accepting changes after the delete is sent drops the deleted row from the table, so
            ' a later Update does not send it again.
            objDataSet.AcceptChanges()
            Me._IsAddedNewRecord = False
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να διαγράψω την εγγραφή" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
        End Try
    End Sub
#End Region

#Region "Execute ... (Ερώτημα)"
    '==================================================================================
    '        Ερώτημα στη Βάση, με ανεξάρτητο αντικείμενο OleDbConnection
    '==================================================================================
    Public Function ExecuteCommand(ByVal strCommand As String, _
                                    ByVal strConnectionString As String) As Integer
        Dim objOleDbCommand As OleDbCommand
        Dim objConnection1 As New OleDbConnection
        ' A private connection is opened from the given string and disposed in Finally, so this
        ' overload needs no Open and leaves objConnection alone. The result is ExecuteNonQuery's
        ' count of affected rows. Statements that report no count return -1, and an error returns
        ' 0, the same as a statement that touched no rows.
        Try
            objConnection1.ConnectionString = strConnectionString
            objConnection1.Open()
            objOleDbCommand = New OleDbCommand(strCommand, objConnection1)
            Return objOleDbCommand.ExecuteNonQuery()

        Catch ex As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return 0
        Finally
            If objOleDbCommand IsNot Nothing Then objOleDbCommand.Dispose()
            objConnection1.Dispose()
        End Try
    End Function

    '==================================================================================
    '        Ερώτημα στη Βάση, με το τρέχον OleDbConnection
    '==================================================================================
    Public Function ExecuteCommand(ByVal strCommand As String) As Integer
        '--------------------------------------------------------------------------------
        ' Δήλωση μεταβλητών
        '--------------------------------------------------------------------------------
        Dim objOleDbCommand As OleDbCommand
        ' This overload uses objConnection, opening it if Closed and leaving it open afterwards.
        ' The DataSet does not see the statement's effect, so the view shows it only after
        ' RsRefresh.
        Try
            '--------------------------------------------------------------------------------
            ' Υπάρχει αντικείμενο Connection?
            '--------------------------------------------------------------------------------
            If Not (objConnection Is Nothing) Then
                '--------------------------------------------------------------------------------
                'Αν η σύνδεση είναι κλειστή την ανοίγει
                '--------------------------------------------------------------------------------
                If objConnection.State = ConnectionState.Closed Then
                    objConnection.Open()
                End If

                '--------------------------------------------------------------------------------
                'Δημιουργία του command
                '--------------------------------------------------------------------------------
                objOleDbCommand = New OleDbCommand(strCommand, objConnection)
                Return objOleDbCommand.ExecuteNonQuery()
            Else
                ' Without a connection object the method returns 0 and raises no OnDataError.
                Return 0
            End If

        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα." & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return 0
        Finally
            '--------------------------------------------------------------------------------
            ' Απελευθέρωση Αντικειμένων
            '--------------------------------------------------------------------------------
            If objOleDbCommand IsNot Nothing Then objOleDbCommand.Dispose()
        End Try
    End Function
#End Region

#Region "ExecuteReader"
    '==================================================================================
    '        Εκτέλεση Ερωτήματος με ανεξάρτητο αντικείμενο σύνδεσης
    '        Και Επιστροφή Αντικειμένου DataReader
    '==================================================================================
    Public Function ExecuteReader(ByVal strSQL As String, _
        ByVal strConnectionString As String) As OleDbDataReader

        '--------------------------------------------------------------------------------
        ' Δήλωση μεταβλητών
        '--------------------------------------------------------------------------------
        Dim OleDbCommand1 As OleDbCommand
        Dim objConnection1 As New OleDbConnection
        ' The caller owns the returned reader and must close it when done; closing it also closes
        ' the connection opened here.
        Try
            '--------------------------------------------------------------------------------
            ' Άνοιγμα του αντικειμένου connection
            '--------------------------------------------------------------------------------
            objConnection1.ConnectionString = strConnectionString
            objConnection1.Open()
            '--------------------------------------------------------------------------------
            'Δημιουργία του command με το ανεξάρτητο connection
            '--------------------------------------------------------------------------------
            OleDbCommand1 = New OleDbCommand(strSQL, objConnection1)
            '--------------------------------------------------------------------------------
            'Επίστρεψε το DataReader
            '--------------------------------------------------------------------------------
            Return OleDbCommand1.ExecuteReader(CommandBehavior.CloseConnection)

            '--------------------------------------------------------------------------------
        Catch ex As Exception
            ' A failure to open or execute disposes the private connection here and returns
            ' Nothing, so callers must test for Nothing before reading.
            objConnection1.Dispose()
            _ErrorMsg = "Δεν μπορώ να δημιουργήσω το DataReader" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return Nothing
            '--------------------------------------------------------------------------------
        Finally
            '--------------------------------------------------------------------------------
            'Απελευθέρωση του Command
            '--------------------------------------------------------------------------------
            If OleDbCommand1 IsNot Nothing Then OleDbCommand1.Dispose()
        End Try
    End Function

    '==================================================================================
    '        Εκτέλεση Ερωτήματος με το τρέχον αντικείμενο σύνδεσης
    '==================================================================================
    '                         και Επιστροφή Αντικειμένου DataReader
    '==================================================================================
    Public Function ExecuteReader(ByVal strSQL As String) As OleDbDataReader
        Dim OleDbCommand1 As OleDbCommand
        ' The reader runs on the shared objConnection without CloseConnection, so closing it
        ' leaves that connection open for the control's other work. The caller still owns the
        ' reader and must close it.
        Try
            '--------------------------------------------------------------------------------
            ' Υπάρχει αντικείμενο Connection?
            '--------------------------------------------------------------------------------
            If Not (objConnection Is Nothing) Then
                '--------------------------------------------------------------------------------
                ' Αν η σύνδεση είναι κλειστή την ανοίγει
                '--------------------------------------------------------------------------------
                If objConnection.State = ConnectionState.Closed Then
                    objConnection.Open()
                End If

                '--------------------------------------------------------------------------------
                'Δημιουργία του command with connection object
                '--------------------------------------------------------------------------------
                OleDbCommand1 = New OleDbCommand(strSQL, objConnection)
                '--------------------------------------------------------------------------------
                'Επίστρεψε το DataReader
                '--------------------------------------------------------------------------------
                Return OleDbCommand1.ExecuteReader()
            Else
                '--------------------------------------------------------------------------------
                'Το objConnection είναι Nothing
                '--------------------------------------------------------------------------------
                Return Nothing
            End If
            '--------------------------------------------------------------------------------
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να επιστρέψω το DataReader" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return Nothing
        Finally
            '--------------------------------------------------------------------------------
            'Απελευθέρωση Αντικειμένου
            '--------------------------------------------------------------------------------
            If OleDbCommand1 IsNot Nothing Then OleDbCommand1.Dispose()
        End Try
    End Function
#End Region

#Region "Execute Scalar (Ερώτημα Στατιστικών Συμπερασμάτων)"
    '=====================================================================================
    '            Εκτέλεση Aggregate Ερωτήματος 
    '                          Με ανεξάρτητο αντικείμενο OleDbConnection
    '=====================================================================================
    Public Function ExecuteScalar(ByVal strAggregateSQL As String, _
                            ByVal strConnectionString As String) As Object

        '--------------------------------------------------------------------------------
        ' Δήλωση μεταβλητών
        '--------------------------------------------------------------------------------
        Dim objOleDbCommand As OleDbCommand
        Dim objConnection1 As New OleDbConnection
        ' ExecuteScalar returns the first column of the first row, such as the number from a COUNT
        ' query. It returns Nothing when there are no rows, DBNull when that cell is null, and
        ' Nothing again on error, so Nothing alone does not mean failure.
        Try
            '--------------------------------------------------------------------------------
            ' Δημιουργία Σύνδεσης  - Connection and Command.
            '--------------------------------------------------------------------------------
            objConnection1.ConnectionString = strConnectionString
            objConnection1.Open()
            objOleDbCommand = New OleDbCommand(strAggregateSQL, objConnection1)
            Return objOleDbCommand.ExecuteScalar()

        Catch ex As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return Nothing
        Finally
            '--------------------------------------------------------------------------------
            'Cleanup
            '--------------------------------------------------------------------------------
            If objOleDbCommand IsNot Nothing Then objOleDbCommand.Dispose()
            objConnection1.Dispose()
        End Try
    End Function

    '=====================================================================================
    '            Εκτέλεση Aggregate Ερωτήματος 
    '            Με το τρέχον αντικείμενο Connection
    '=====================================================================================
    '                 Και Επιστροφή του Αποτελέσματος - Result
    '=====================================================================================       
    Public Function ExecuteScalar(ByVal strAggregateSQL As String) As Object
        '--------------------------------------------------------------------------------
        ' Δήλωση μεταβλητών
        '--------------------------------------------------------------------------------
        Dim OleDbCommand1 As OleDbCommand
        ' The result follows the same rules as the overload with its own connection, but runs on
        ' objConnection, which is opened if Closed and left open afterwards.
        Try
            '--------------------------------------------------------------------------------
            ' Υπάρχει αντικείμενο Connection?
            '--------------------------------------------------------------------------------
            If Not (objConnection Is Nothing) Then
                '--------------------------------------------------------------------------------
                'Αν η σύνδεση είναι κλειστή την ανοίγει
                '--------------------------------------------------------------------------------
                If objConnection.State = ConnectionState.Closed Then
                    objConnection.Open()
                End If

                '--------------------------------------------------------------------------------
                'Δημιουργία του command
                '--------------------------------------------------------------------------------
                OleDbCommand1 = New OleDbCommand(strAggregateSQL, objConnection)
                Return OleDbCommand1.ExecuteScalar()
            Else
                Return Nothing
            End If

            '################################################################################
        Catch ex As Exception
            ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα" & vbCrLf & vbCrLf & ex.Message
            RaiseEvent OnDataError()
            Return Nothing
            '################################################################################
        Finally
            '--------------------------------------------------------------------------------
            'Cleanup
            '--------------------------------------------------------------------------------
            If OleDbCommand1 IsNot Nothing Then OleDbCommand1.Dispose()
        End Try
    End Function

#End Region

#Region "Private Method - Releasing Data Objects"

    ''' <summary>
    ''' On Error Resume Next makes each Dispose independent: if a member is Nothing or its Dispose
    ''' throws, the next line still runs. The view is disposed before the data it shows and the
    ''' connection last. None of the fields is set to Nothing.
    ''' </summary>
    Private Sub ReleaseDataObjects()
        '--------------------------------------------------------------------------------
        'Απελευθέρωση Αντικειμένων
        '--------------------------------------------------------------------------------
        On Error Resume Next
        objDataView.Dispose()
        objDataAdapter.SelectCommand.Dispose()
        objCommBuilder.Dispose()
        objDataAdapter.Dispose()
        objDataSet.Dispose()
        objConnection.Dispose()

    End Sub
#End Region

#Region "String Comparison"
    '==================================================================================
    ' Σύγκριση δύο συμβολοσειρών - strings έτσι ώστε να δούμε αν η πρώτη ταιριάζει με
    'τη δεύτερη με βάση τον τύπο εύρεσης
    '==================================================================================
    Private Function CompareString(ByVal strFieldValue As String, _
                                   ByVal strValue As String) As Boolean
        Dim strTempFieldValue As String
        Dim strTempValue As String
        ' When MatchCaseForString is False, both strings are upper-cased with the current
        ' culture's rules, so "abc" and "ABC" compare equal under every find type.
        Try
            '--------------------------------------------------------------------------------
            ' Ταίριασμα πεζών και κεφαλαίων - lower and uppercase
            '--------------------------------------------------------------------------------
            If _MatchCaseForString Then
                strTempFieldValue = strFieldValue
                strTempValue = strValue
            Else
                strTempFieldValue = strFieldValue.ToUpper()
                strTempValue = strValue.ToUpper()
            End If
            '--------------------------------------------------------------------------------
            'Σύγκριση σύμφωνα με τον τύπο εύρεσης
            '--------------------------------------------------------------------------------
            Select Case _FindTypeForString
                '--------------------------------------------------------------------------------
                'Ιση - Equal ?
                '--------------------------------------------------------------------------------
                Case FindTypeForStringEnum.Equal
                    ' Equal requires the whole field to match the search value, so "Jo" does not
                    ' match "John".
                    Return strTempFieldValue = strTempValue
                    '--------------------------------------------------------------------------------
                    'Αρχή με - Start With ?
                    '--------------------------------------------------------------------------------
                Case FindTypeForStringEnum.StartsWith
                    ' With the default StartsWith, "Jo" matches "John". An empty search value
                    ' matches every non-null string.
                    Return strTempFieldValue.StartsWith(strTempValue)
                    '--------------------------------------------------------------------------------
                    'Τέλος με - End With ?
                    '--------------------------------------------------------------------------------
                Case FindTypeForStringEnum.EndsWith
                    ' EndsWith tests the tail of the field: "son" matches "Johnson" but not
                    ' "Sonia".
                    Return strTempFieldValue.EndsWith(strTempValue)
                    '--------------------------------------------------------------------------------
                    'Περιέχει - Contains ?
                    '--------------------------------------------------------------------------------
                Case FindTypeForStringEnum.Contains
                    ' InStr returns the 1-based position of the first occurrence, or 0 when the
                    ' value is absent. InStr(1, "ABCD", "BC") is 2, so any non-zero result means
                    ' the field contains the value.
                    Return InStr(1, strTempFieldValue, strTempValue) <> 0
            End Select
            '--------------------------------------------------------------------------------
            'Σε περίπτωση σφάλματος επιστρέφει False
            '--------------------------------------------------------------------------------
        Catch
            ' Exceptions, such as a string method given a Nothing search value, count as no match.
            ' A FindTypeForString outside the four cases falls out of the Select, and the function
            ' returns the Boolean default False.
            Return False
        End Try
    End Function

#End Region

End Class
