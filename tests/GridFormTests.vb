Imports ADONET_Data_Control
Imports ADONET_Data_Control_Test

' The grid form over the students in the order it reads them (see DataControlTests).
Public Class GridFormTests

    Private Shared Function Grid(ByVal form As frmDatagrid) As DataGrid
        Return Find(Of DataGrid)(form, "grdMaqhtes")
    End Function

    ''' <summary>Types a new first name into a row's cell and moves down a row, which ends that row's edit.</summary>
    Private Shared Sub EditFirstName(ByVal form As frmDatagrid, ByVal row As Integer, ByVal value As String)
        ' Column 1 is ΟΝΟΜΑ in the table style. The cell is made current before its value is set,
        ' and moving to the next row ends that row's edit, so row + 1 must exist.
        Grid(form).CurrentCell = New DataGridCell(row, 1)
        Grid(form)(row, 1) = value
        Grid(form).CurrentCell = New DataGridCell(row + 1, 1)
    End Sub

    Private Shared Sub Press(ByVal form As frmDatagrid, ByVal name As String)
        Find(Of Button)(form, name).PerformClick()
    End Sub

    <Fact>
    Public Sub OpensWithTheStyledGridAndTheCount()
        Using form = Shown(Of frmDatagrid)()
            Assert.Equal("6", Find(Of Label)(form, "LblCount").Text)
            ' The grid shows the control's own DataView object, so edits in the grid reach the
            ' control's rows directly. The "Recordset" style maps three columns in this order.
            Assert.Same(Find(Of ADONETDC)(form, "DataMaqhtes").objDataView, Grid(form).DataSource)
            Assert.Equal({"ΕΠΩΝΥΜΟ", "ΟΝΟΜΑ", "ΕΤΟΣ_ΓΕΝΝΗΣΗΣ"}, Grid(form).TableStyles("Recordset").GridColumnStyles.Cast(Of DataGridColumnStyle)().Select(Function(c) c.MappingName))
            Assert.Equal("Αντωνίου", Grid(form)(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub MovesToLastAndFirst()
        Using form = Shown(Of frmDatagrid)()
            Press(form, "btnMoveLast")
            ' Row indexes count from 0, so the last of six rows is 5.
            Assert.Equal(5, Grid(form).CurrentRowIndex)
            Press(form, "btnMoveFirst")
            Assert.Equal(0, Grid(form).CurrentRowIndex)
        End Using
    End Sub

    <Fact>
    Public Sub SavesTheGridsChangesToTheFile()
        Using form = Shown(Of frmDatagrid)()
            EditFirstName(form, 1, "Σοφή")
            Press(form, "btnUpdateDatabase")
            Assert.Equal("Σοφή", Scalar("select ΟΝΟΜΑ from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v", "Δημητρίου"))
            ' The edit left row 2 current. After the save the grid keeps that row current, and the
            ' count is still 6.
            Assert.Equal("Ζαχαρίου", Grid(form)(Grid(form).CurrentRowIndex, 0))
            Assert.Equal("6", Find(Of Label)(form, "LblCount").Text)

            ' With no current row left, the deletions are saved too.
            Dim view = Find(Of ADONETDC)(form, "DataMaqhtes").objDataView
            ' view(0) is deleted each time because each Delete takes the row out of the view,
            ' until no current row is left.
            While view.Count > 0
                view(0).Delete()
            End While
            Press(form, "btnUpdateDatabase")
            Assert.Equal(0L, Scalar("select count(*) from ΜΑΘΗΤΕΣ"))
        End Using
    End Sub

    <Fact>
    Public Sub CancelChangesReloadsTheRows()
        Using form = Shown(Of frmDatagrid)(), answers As New Dialogs(DialogResult.Yes)
            EditFirstName(form, 1, "Σοφή")
            Press(form, "btnCancelChanges")
            ' Answering Yes reloads the rows from the file, so the edit is gone and the control
            ' reports no changes.
            Assert.Equal("Σοφία", Grid(form)(1, 1))
            Assert.False(Find(Of ADONETDC)(form, "DataMaqhtes").HasChanges)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithChangesOffersToSaveThem()
        Using form = Shown(Of frmDatagrid)(), answers As New Dialogs(DialogResult.Yes)
            EditFirstName(form, 1, "Σοφή")
            Press(form, "btnClose")
            ' Closing with unsaved edits asks this one question, and Yes saves them to the file.
            Assert.Equal("Θέλετε να αποθηκευτούν οι αλλαγές;", answers.Messages.Single())
            Assert.Equal("Σοφή", Scalar("select ΟΝΟΜΑ from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v", "Δημητρίου"))
        End Using
    End Sub
End Class
