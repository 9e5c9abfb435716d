' Provides a one-record-at-a-time editing form for the ΜΑΘΗΤΕΣ table through the ADONETDC control
' DataMaqhtes, while a second control, DataTaxeis, supplies the ΤΑΞΕΙΣ rows for cboTaxeis. On load
' both controls open their queries, and Binding attaches the text boxes, combo and check box to
' DataMaqhtes' view. Hand-made Format and Parse handlers convert dates, years and the ΔΙΕΚΟΨΕ flag
' between row and control. Toolbar clicks are dispatched by button caption to the add, save,
' delete, refresh, find and sort routines. CurrentPos and EdMode carry state from NewMaq into
' SaveMaq and DelMaq, and three button routines switch the toolbar and control between empty,
' adding and browsing states.
Option Strict Off
Option Explicit On
Imports ADONET_Data_Control
Public Class frmKartela
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Row position saved by NewMaq before a row is added, so DelMaq can return to it when the
    ''' insert is cancelled.
    ''' </summary>
    Dim CurrentPos As Integer
    ''' <summary>
    ''' Mode captured right after RsAddNew. SaveMaq and DelMaq compare it with AddNew to tell an
    ''' insert from an edit, and it is reset from RsMode after each save or delete.
    ''' </summary>
    Dim EdMode As ADONET_Data_Control.ADONETDC.EnumRsMode

    Private Sub frmKartela_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' DataMaqhtes must be open before Binding reads its objDataView. If either Open
            ' throws, the Catch reports it and closes the form.
            DataMaqhtes.Open(strConn, "Select * from ΜΑΘΗΤΕΣ order by ΕΠΩΝΥΜΟ,ΟΝΟΜΑ", CommandType.Text)
            DataTaxeis.Open(strConn, "Select * from ΤΑΞΕΙΣ order by ΤΑΞΗ", CommandType.Text)
            'Populate classes combobox
            With cboTaxeis
                ' The combo lists the ΤΑΞΕΙΣ view, showing ΤΑΞΗ with ID as the selected value.
                .DataSource = DataTaxeis.objDataView
                .DisplayMember = "ΤΑΞΗ"
                .ValueMember = "ID"
            End With

            'Binding fields
            Binding(DataMaqhtes)
            ' With no students, only toolbar button 0 stays enabled and the navigation control is
            ' turned off.
            If DataMaqhtes.RsEmpty Then DisableAllButtons()
        Catch
            MsgBox("Δεν μπορώ να ανοίξω τη φόρμα.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Σφάλμα")
            Err.Clear()
            Me.Close()
        Finally
            ' Runs whether or not loading succeeded, so the cursor is never left in a busy state.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' CancelMove is never set here, so every move goes ahead.
    ''' </summary>
    Private Sub DataMaqhtes_OnMoving(ByVal Direction As ADONET_Data_Control.ADONETDC.MovingDirectionEnum, _
                         ByRef CancelMove As Boolean) Handles DataMaqhtes.OnMoving

    End Sub

    Private Sub DataMaqhtes_OnMoveComplete() Handles DataMaqhtes.OnMoveComplete


        ' Keeps the caption in step with the new position after each move.
        ShowPosition(DataMaqhtes)

    End Sub

    ''' <summary>
    ''' Attaches each edit control to a column of dat's view, and is called again after RsRefresh
    ''' and after an insert is saved. The date and ΔΙΕΚΟΨΕ bindings are built by hand so their
    ''' Format and Parse events are hooked before BindData receives them.
    ''' </summary>
    Sub Binding(ByRef dat As ADONET_Data_Control.ADONETDC)
        Try
            With dat
                .BindData(txtEpwnymo, "ΕΠΩΝΥΜΟ")
                .BindData(txtOnoma, "ΟΝΟΜΑ")
                .BindData(txtEtosGen, "ΕΤΟΣ_ΓΕΝΝΗΣΗΣ")
                ' DataBindings(0) is taken to be the binding BindData just created for txtEtosGen;
                ' its Parse handler turns empty text into DBNull.
                AddHandler txtEtosGen.DataBindings(0).Parse, AddressOf txtEtosGen_ParseYear
                Dim DateInsertBinding As System.Windows.Forms.Binding
                DateInsertBinding = New System.Windows.Forms.Binding("Text", .objDataView, "ΗΜΕΡΟΜ_ΕΓΓΡΑΦΗΣ")
                AddHandler DateInsertBinding.Format, AddressOf txtDateInsert_FormatDate
                AddHandler DateInsertBinding.Parse, AddressOf txtDateInsert_ParseDate
                .BindData(txtDateInsert, DateInsertBinding)
                .BindData(cboTaxeis, "ΤΑΞΗ")
                'Δεν έχει mapped field το ΔΙΕΚΟΨΕ. Να φτιαξω binding
                Dim DiekBinding As System.Windows.Forms.Binding
                ' Binds the Checked property rather than Text, so the handlers convert between the
                ' column value and a Boolean.
                DiekBinding = New System.Windows.Forms.Binding("Checked", .objDataView, "ΔΙΕΚΟΨΕ")
                AddHandler DiekBinding.Format, AddressOf chkDiek_FormatBool
                AddHandler DiekBinding.Parse, AddressOf chkDiek_ParseBool
                .BindData(chkDiekopse, DiekBinding)
            End With
        Catch
            ' An error stops the remaining bindings; controls bound before it stay bound.
            MsgBox("Δεν μπορώ να συνδέσω τα πεδία.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Σφάλμα")
            Err.Clear()
        End Try
    End Sub

    Sub ShowPosition(ByVal Dat As ADONET_Data_Control.ADONETDC)
        With Dat
            ' RsPosition is zero-based, so the first of 12 rows reads "REC : 1 / 12".
            .Caption = "REC : " & .RsPosition + 1 & " / " & .RsCount
            ' A non-empty FilterText marks that the count covers only the filtered rows.
            If Dat.FilterText <> "" Then
                .Caption = .Caption & " (Φίλτρο)"
            End If
        End With

    End Sub

    Private Sub txtDateInsert_Validating(ByVal sender As System.Object, _
                ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDateInsert.Validating
        If txtDateInsert.TextLength = 0 Then
            ' Empty text is written as DBNull straight into the current row, so the column is
            ' cleared instead of being parsed. With no current row there is nothing to clear.
            If DataMaqhtes.RsPosition >= 0 Then DataMaqhtes.objDataView(DataMaqhtes.RsPosition)("ΗΜΕΡΟΜ_ΕΓΓΡΑΦΗΣ") = System.DBNull.Value
        Else                                                                   'δεν είναι null
            Dim objInsDate As Date
            ' CDate only checks the text and its result is discarded; the actual conversion
            ' happens in txtDateInsert_ParseDate. Setting e.Cancel keeps focus in the box until
            ' the text is a valid date.
            Try
                objInsDate = CDate(txtDateInsert.Text)
                e.Cancel = False
            Catch
                MsgBox("Δεν έχετε εισάγει έγκυρη ημερομηνία = " & txtDateInsert.Text, _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Λάθος ημερ/νία εισαγωγής")
                e.Cancel = True
            End Try
        End If
    End Sub

    Private Sub txtEtosGen_Validating(ByVal sender As System.Object, _
                ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEtosGen.Validating
        If txtEtosGen.TextLength = 0 Then
            ' Same as the date box: empty text clears ΕΤΟΣ_ΓΕΝΝΗΣΗΣ in the current row directly.
            If DataMaqhtes.RsPosition >= 0 Then DataMaqhtes.objDataView(DataMaqhtes.RsPosition)("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ") = System.DBNull.Value
        Else                                                                   'δεν είναι null
            Dim Etos As Integer
            Try
                ' Only checks that the text converts to an integer; the value itself is not kept.
                Etos = CInt(txtEtosGen.Text)
                e.Cancel = False
            Catch
                MsgBox("Δεν έχετε εισάγει έγκυρo αριθμό στο έτος γέννησης - " & txtEtosGen.Text, _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Λάθος αριθμός στο Έτος γέννησης")
                e.Cancel = True
            End Try
        End If
    End Sub
    Private Sub txtDateInsert_FormatDate(ByVal sender As Object, ByVal e As ConvertEventArgs)
        Dim DateInsert As Date
        ' Only a Date going to a String is reformatted. Anything else, such as DBNull from an
        ' empty column, is left as is. ToShortDateString follows the current culture's short date
        ' pattern.
        If Not e.DesiredType.Equals(GetType(String)) Then Exit Sub
        If Not e.Value.GetType.Equals(GetType(Date)) Then Exit Sub
        'GET FROM DB
        DateInsert = e.Value
        'TO TEXTBOX
        e.Value = DateInsert.ToShortDateString()
    End Sub

    Private Sub txtDateInsert_ParseDate(ByVal sender As Object, ByVal e As ConvertEventArgs)

        Dim DateInsert As String
        ' Runs only for text going back into the Date column.
        If Not e.DesiredType.Equals(GetType(Date)) Then Exit Sub
        If Not e.Value.GetType.Equals(GetType(String)) Then Exit Sub
        'GET FROM TEXTBOX
        DateInsert = e.Value
        'TO DB
        Try
            ' A failed parse leaves the text in e.Value; invalid dates are rejected in
            ' txtDateInsert_Validating. Empty text stays DBNull, as that handler wrote it.
            e.Value = Date.Parse(DateInsert)
        Catch
            If DateInsert.Length = 0 Then e.Value = System.DBNull.Value
        End Try
    End Sub

    ''' <summary>
    ''' With Option Strict Off, e.Value is compared with "" by late binding; non-empty text passes
    ''' on unchanged for the binding to convert.
    ''' </summary>
    Private Sub txtEtosGen_ParseYear(ByVal sender As Object, ByVal e As ConvertEventArgs)
        ' Empty text stays DBNull, as txtEtosGen_Validating wrote it.
        If e.Value = "" Then e.Value = System.DBNull.Value
    End Sub
    ''' <summary>
    ''' A null ΔΙΕΚΟΨΕ shows as unchecked; any other value is shown as True only when it compares
    ''' equal to True.
    ''' </summary>
    Private Sub chkDiek_FormatBool(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is System.DBNull.Value Then
            e.Value = False
        End If
        If e.Value = True Then
            e.Value = True
        Else
            e.Value = False
        End If

    End Sub
    ''' <summary>
    ''' Passes the check state back as a Boolean; a value that matches neither case is left
    ''' unchanged.
    ''' </summary>
    Private Sub chkDiek_ParseBool(ByVal sender As Object, ByVal e As ConvertEventArgs)

        Select Case e.Value
            Case True
                e.Value = True
            Case False
                e.Value = False
        End Select

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Dispatches on the button caption, so these Greek texts must match the toolbar captions
        ' exactly; an unmatched caption does nothing.
        Select Case e.Button.Text
            Case "Νέα εγγραφή"
                NewMaq()
            Case "Αποθήκευση"
                SaveMaq()
            Case "Διαγραφή"
                DelMaq()
            Case "Ανανέωση"
                RefreshMaq()
            Case "Εύρεση"
                FindMaq()
            Case "Ταξ/ση Αύξ"
                SortAscMaq()
            Case "Ταξ/ση Φθίν"
                SortDescMaq()
        End Select

    End Sub

    Private Sub NewMaq()
        If DataMaqhtes.AllowAdd = False Then
            MsgBox("Δεν επιτρέπεται η εισαγωγή εγγραφών", MsgBoxStyle.Information, "Μη επιτρεπτή εισαγωγή")
        Else
            'σημείο επιστροφής
            CurrentPos = DataMaqhtes.RsPosition
            ' RsAddNew reports whether a new row was started; on False nothing else changes.
            If DataMaqhtes.RsAddNew Then
                ' While the row is unsaved, + replaces the position and the total is RsCount - 1,
                ' so an RsCount of 13 reads "REC : + / 12".
                DataMaqhtes.Caption = "REC : + / " & DataMaqhtes.RsCount - 1
                'Καταγραφή εντολής
                EdMode = DataMaqhtes.RsMode
                ' Only buttons 1 and 2 stay enabled and the navigation control is off until the
                ' row is saved or the insert is cancelled.
                DisableButtons()
                txtEpwnymo.Select()
            End If
        End If
    End Sub

    Private Sub SaveMaq()
        Dim strCelEp As String

        ' Inserts are let through even when AllowEdit is False; only edits of existing rows are
        ' blocked.
        If EdMode <> ADONETDC.EnumRsMode.AddNew And DataMaqhtes.AllowEdit = False Then
            MsgBox("Δεν επιτρέπεται η μεταβολή των εγγραφών", MsgBoxStyle.Information, "Μη επιτρεπτή μεταβολή")
            Exit Sub
        End If
        ' The surname is read before saving so the saved row can be located again afterwards:
        ' after an insert RsUpdate reloads the rows (RefreshAfterInsert) and moves the boxes.
        strCelEp = txtEpwnymo.Text                      'Επεξεργασία στοιχείων
        DataMaqhtes.RsUpdate()
        If EdMode = ADONET_Data_Control.ADONETDC.EnumRsMode.AddNew Then       'Αν πρόκειται για εισαγωγή
            Cursor = Cursors.WaitCursor             'ένδειξη καθυστέρησης
            Binding(DataMaqhtes)
            ' RsFind receives the surname read before saving, together with the ID column and its
            ' largest current value from RsGetMaxValue.
            DataMaqhtes.RsFind("ΕΠΩΝΥΜΟ", strCelEp, "ID", DataMaqhtes.RsGetMaxValue("ID")) 'Μετακίνηση
            ShowPosition(DataMaqhtes)       'Εμφάνιση εγγραφής
            Cursor = Cursors.Default                'επαναφορά κέρσορα
        End If
        ' Resetting from RsMode makes a later save or delete stop treating the row as an insert.
        EdMode = DataMaqhtes.RsMode       'Μηδενισμός εντολής
        EnableButtons()
    End Sub
    Private Sub DelMaq()
        Dim strKin As String
        Dim answer As Integer
        ' While an insert is pending, delete means cancel: the new row is dropped and the position
        ' saved by NewMaq is restored, without checking AllowDelete.
        If EdMode = ADONETDC.EnumRsMode.AddNew Then
            strKin = "Θέλετε να ακυρώσετε την εισαγωγή;"
            answer = MsgBox(strKin, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Ακύρωση εισαγωγής")
            If answer = MsgBoxResult.Yes Then
                DataMaqhtes.RsCancelUpdate()
                DataMaqhtes.RsGotoRecord(CurrentPos)
            Else
                Exit Sub
            End If
        Else
            If DataMaqhtes.AllowDelete = False Then
                MsgBox("Δεν επιτρέπεται η διαγραφή εγγραφών", MsgBoxStyle.Information, "Μη επιτρεπτή διαγραφή")
                Exit Sub
            Else
                strKin = "Θέλετε να διαγράψετε την εγγραφή;"
                answer = MsgBox(strKin, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Διαγραφή εγγραφής")
                If answer = MsgBoxResult.Yes Then
                    DataMaqhtes.RsDelete()
                Else
                    Exit Sub
                End If
            End If
        End If
        ' If the delete left no rows, only button 0 stays enabled; otherwise the toolbar returns
        ' to browsing.
        If DataMaqhtes.RsEmpty = True Then
            DisableAllButtons()
        Else
            EnableButtons()
            EdMode = DataMaqhtes.RsMode
        End If
        ShowPosition(DataMaqhtes)

    End Sub

    Private Sub RefreshMaq()
        ' Reloads the rows, rebinds the controls to the reloaded view, and updates the empty state
        ' and caption.
        DataMaqhtes.RsRefresh()
        Binding(DataMaqhtes)
        If DataMaqhtes.RsEmpty Then DisableAllButtons()
        ShowPosition(DataMaqhtes)
    End Sub

    Private Sub FindMaq()
        Dim FindFrm As New frmCriteria
        ' The search text is read from strFind after the dialog closes; Nothing skips the search.
        If FindFrm.ShowDialog() = DialogResult.OK Then
            ' Any exception from the search is caught with no message.
            Try
                If Not strFind Is Nothing Then
                    ' Matches are prefixes, ignoring case, so "pap" finds "Papas".
                    DataMaqhtes.FindTypeForString = ADONETDC.FindTypeForStringEnum.StartsWith
                    DataMaqhtes.MatchCaseForString = False
                    If DataMaqhtes.RsFind(strFind) Then
                        'Εμφάνιση της εγγραφής στην οποία μετακινήθηκε
                        ShowPosition(DataMaqhtes)
                    Else
                        MsgBox("Δεν βρέθηκε", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Εύρεση")
                    End If
                End If
            Catch
            End Try
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        FindFrm.Dispose()
    End Sub

    Private Sub SortAscMaq()
        ' The surname sets the direction, while first names stay ascending in both sorts. Moving
        ' to the first row puts the view at the top of the new order.
        DataMaqhtes.RsSort("ΕΠΩΝΥΜΟ ASC", "ΟΝΟΜΑ ASC")
        DataMaqhtes.RsMoveFirst()
    End Sub

    Private Sub SortDescMaq()
        DataMaqhtes.RsSort("ΕΠΩΝΥΜΟ DESC", "ΟΝΟΜΑ ASC")
        DataMaqhtes.RsMoveFirst()
    End Sub

    ''' <summary>
    ''' Empty-table state: only button 0 stays enabled.
    ''' </summary>
    Private Sub DisableAllButtons()
        With ToolBar1
            .Buttons(0).Enabled = True
            .Buttons(1).Enabled = False
            .Buttons(2).Enabled = False
            .Buttons(4).Enabled = False
            .Buttons(6).Enabled = False
            .Buttons(7).Enabled = False
            .Buttons(8).Enabled = False
        End With
        DataMaqhtes.Enabled = False
    End Sub
    ''' <summary>
    ''' Adding state: buttons 1 and 2 are enabled and the navigation control is off.
    ''' </summary>
    Private Sub DisableButtons()
        With ToolBar1
            .Buttons(0).Enabled = False
            .Buttons(1).Enabled = True
            .Buttons(2).Enabled = True
            .Buttons(4).Enabled = False
            .Buttons(6).Enabled = False
            .Buttons(7).Enabled = False
            .Buttons(8).Enabled = False
        End With
        DataMaqhtes.Enabled = False
    End Sub
    ''' <summary>
    ''' Browsing state. Buttons 3 and 5 are never changed by any of the three state routines.
    ''' </summary>
    Private Sub EnableButtons()
        With ToolBar1
            .Buttons(0).Enabled = True
            .Buttons(1).Enabled = True
            .Buttons(2).Enabled = True
            .Buttons(4).Enabled = True
            .Buttons(6).Enabled = True
            .Buttons(7).Enabled = True
            .Buttons(8).Enabled = True
        End With
        DataMaqhtes.Enabled = True
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        ' Any error while closing the base form or the data control is skipped, and the next
        ' statement still runs.
        On Error Resume Next
        MyBase.OnClosed(e)
        DataMaqhtes.Close()
    End Sub

    Private Sub BtnFilterOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterOn.Click
        ' Keeps only students born before 1980; ShowPosition then adds the filter mark to the
        ' caption.
        DataMaqhtes.RsFilter("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ<1980")
        ShowPosition(DataMaqhtes)
    End Sub

    Private Sub btnFilterOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterOff.Click
        ' An empty expression clears the filter, and moving to the first row restarts at the top
        ' of the full list.
        DataMaqhtes.RsFilter("")
        DataMaqhtes.RsMoveFirst()
        ShowPosition(DataMaqhtes)
    End Sub

    Private Sub DataMaqhtes_OnDataError() Handles DataMaqhtes.OnDataError
        ' Shows the message DataMaqhtes stored for its last data error.
        MsgBox(DataMaqhtes.ErrorMsg, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub


    Private Sub btnFindDoubleEpwnymo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDoubleEpwnymo.Click
        Dim stmpmsg As String
        Dim vDoubleValues As Object()
        Dim idx As Integer
        ' RsFindDuplicates returns the repeated surnames, or Nothing when there are none. Each
        ' value goes on its own line, so two values give "A" & vbCrLf & "B" & vbCrLf.
        vDoubleValues = DataMaqhtes.RsFindDuplicates("ΕΠΩΝΥΜΟ")
        If Not vDoubleValues Is Nothing Then
            stmpmsg = ""
            For idx = 0 To vDoubleValues.Length - 1
                stmpmsg = stmpmsg & vDoubleValues(idx) & vbCrLf
            Next
            MsgBox(stmpmsg, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Διπλά Επώνυμα :")
        Else
            MsgBox("Δεν βρέθηκαν διπλά Επώνυμα", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Διπλές τιμές")

        End If

    End Sub
End Class
