Public Class ProgramTests

    <Fact>
    Public Sub MainWindowOpensWithBothLinks()
        Using main As New ADONET_Data_Control_Test.frmMain
            main.Show()
            Dim names = main.Controls.OfType(Of LinkLabel)().Where(Function(l) l.Visible).Select(Function(l) l.Name).OrderBy(Function(n) n)
            Assert.Equal({"LnkDatagrid", "LnkKarteles"}, names)
        End Using
    End Sub
End Class
