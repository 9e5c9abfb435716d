Imports ADONET_Data_Control

Public Class frmDatagrid
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Dim _isAdded As Boolean = False
    Dim _CurrentEpwnymo As String = ""
    Dim _UnDeleteRow As Boolean = False
    Dim _CurrPos As Long

    'H routina afth ginetai xwris periorismous. Sinithws periorizomaste
    'se attempts oste na mporoun na emfanistoun epanalambanomena popup minimata
    '1. 'Data was edited in another session' otan aposviwoume grammh ths obound grid
    '   kai meta ksanapsaxnoume na th vroume me th Find method (sunexizei na einai se
    '   katastasi edit). Prepei na kanei rollback otan to thelei
    '2. 'Wrong Constraint' otan aposviwoume grammh ths obound grid kai den thn xanaboume
    '   sthn idia thesh meta to Update (px pigainei meta th teleuteia)
    Private Sub DataMaqhtes_OnDataError() Handles DataMaqhtes.OnDataError
        'Metavliti Public deomenou oti einai idia gia ola ta instances ths class
        MsgBox(DataMaqhtes.ErrorMsg, MsgBoxStyle.Critical, "Σφάλμα δεδομένων")
    End Sub

    Private Sub btnMoveFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveFirst.Click
        DataMaqhtes.RsMoveFirst()
    End Sub

    Private Sub btnMoveLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveLast.Click
        DataMaqhtes.RsMoveLast()
    End Sub

    Private Sub btnUpdateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDatabase.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With DataMaqhtes
                ' The surname is read before saving because RsRefresh reloads the rows and the
                ' position may no longer point at the same student. It is left empty when there is
                ' no current row or no surname.
                _CurrentEpwnymo = If(.RsPosition >= 0, .objDataView.Item(.RsPosition)("ΕΠΩΝΥΜΟ").ToString(), "")
                .RsUpdate()
                .RsRefresh()
                ' The count is taken after RsRefresh so that it reflects the reloaded rows.
                ShowRowsCount()
                ' This moves back to the row that was current before the save, matching by
                ' surname.
                .RsFind("ΕΠΩΝΥΜΟ", _CurrentEpwnymo)
            End With
        Catch
            MsgBox("Δεν μπορώ να αποθηκεύσω τις αλλαγές.", MsgBoxStyle.Critical, "Σφάλμα")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        With DataMaqhtes
            Dim Rtn As MsgBoxResult = MsgBox("Θέλετε να ακυρωθούν οι αλλαγές που κάνατε μετά την τελευταία αποθήκευση;", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
            If Rtn = MsgBoxResult.Yes Then
                .RsRefresh()
                ShowRowsCount()
            ElseIf Rtn = MsgBoxResult.Cancel Then
                ' Answering No also leaves the changes in place. Only Yes reloads the rows.
                Exit Sub
            End If
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub DatMaqhtes_RowDeleted(ByVal sender As System.Object, ByVal e As System.Data.DataRowChangeEventArgs)
        ShowRowsCount()
    End Sub
    Private Sub DatMaqhtes_RowChanged(ByVal sender As System.Object, ByVal e As System.Data.DataRowChangeEventArgs)
        ' Only added rows change the count, so edits to existing rows are ignored here.
        If e.Action = DataRowAction.Add Then
            ShowRowsCount()
        End If
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Closing is never cancelled here. Answering No drops the pending changes.
        MyBase.OnClosing(e)
        With DataMaqhtes
            If .HasChanges Then
                Dim Rtn As MsgBoxResult = MsgBox("Θέλετε να αποθηκευτούν οι αλλαγές;", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If Rtn = MsgBoxResult.Yes Then
                    .RsUpdate()
                End If
            End If
        End With
    End Sub

    Private Function CreateDataGrid() As Boolean
        ' Set up Categories DataGrid
        '--------------------------
        Dim grdTextCol As DataGridTextBoxColumn
        Try

            Cursor.Current = Cursors.WaitCursor

            ' Set the source of the data displayed in the DataGrid control to 
            grdMaqhtes.DataSource = DataMaqhtes.objDataView

            Dim objGridStyle As New DataGridTableStyle
            ' The style only applies if its MappingName matches the bound table's name.
            objGridStyle.MappingName = DataMaqhtes.objDataView.Table.TableName
            objGridStyle.HeaderBackColor = Color.Aquamarine
            objGridStyle.HeaderFont = New Font("Arial", 8, FontStyle.Bold)

            ' Define its column style
            ' -----------------------
            grdTextCol = New DataGridTextBoxColumn
            With grdTextCol
                .MappingName = "ΕΠΩΝΥΜΟ"
                .HeaderText = "Επώνυμο"
                .Width = 120
                ' An empty NullText shows DBNull fields as blank cells instead of the default
                ' "(null)".
                .NullText = ""
            End With
            objGridStyle.GridColumnStyles.Add(grdTextCol)

            ' Define its column style
            ' -----------------------
            grdTextCol = New DataGridTextBoxColumn
            With grdTextCol
                .MappingName = "ΟΝΟΜΑ"
                .HeaderText = "Ονομα"
                .Width = 80
                .NullText = ""
            End With
            objGridStyle.GridColumnStyles.Add(grdTextCol)

            ' Define its column style
            ' -----------------------
            grdTextCol = New DataGridTextBoxColumn
            With grdTextCol
                .MappingName = "ΕΤΟΣ_ΓΕΝΝΗΣΗΣ"
                .HeaderText = "Ετος γέννησης"
                .Width = 90
                .NullText = ""
            End With
            objGridStyle.GridColumnStyles.Add(grdTextCol)

            grdMaqhtes.TableStyles.Add(objGridStyle)
            Return True
        Catch
            Return False
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' RsCount is converted implicitly to text for the label.
    ''' </summary>
    Private Sub ShowRowsCount()
        LblCount.Text = DataMaqhtes.RsCount
    End Sub

    Private Sub frmDatagrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Open the recordset. If attempt unsuccessful, Open method will
            ' set the error message and return False
            If Not DataMaqhtes.Open(strConn, "Select * from ΜΑΘΗΤΕΣ order by ΕΠΩΝΥΜΟ,ΟΝΟΜΑ", CommandType.Text) Then
                ' Open reports its own error through OnDataError, so no further message is shown
                ' here.
                Me.Close()
                Exit Sub
            End If
            ' Create datagrid
            If Not CreateDataGrid() Then
                MsgBox("Δεν μπορώ να δημιουργήσω το Datagrid", MsgBoxStyle.Critical, Name)
                Me.Close()
                Exit Sub
            End If
            ShowRowsCount()
            ' These handlers are attached only after the grid is built and the first count is
            ' shown, so the label then follows rows that are added or deleted.
            AddHandler DataMaqhtes.objDataView.Table.RowDeleted, AddressOf DatMaqhtes_RowDeleted
            AddHandler DataMaqhtes.objDataView.Table.RowChanged, AddressOf DatMaqhtes_RowChanged
        Catch
            MsgBox("Δεν μπορώ να ανοίξω τη φόρμα.", MsgBoxStyle.Critical, "Σφάλμα")
            Err.Clear()
            Me.Close()
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
