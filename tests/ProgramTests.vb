''' <summary>
''' Checks that clicking the main window's two link labels opens frmKartela and then frmDatagrid,
''' over a fresh database copy, by giving Dialogs a handler that records each form's type name and
''' closes it.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub MainWindowOpensBothForms()
        FreshCopy()
        Using main As New ADONET_Data_Control_Test.frmMain
            main.Show()
            Dim opened As New List(Of String)
            Dim look As Action(Of Form) = Sub(f)
                                              opened.Add(f.GetType().Name)
                                              f.Close()
                                          End Sub
            Using New Dialogs(look, look)
                For Each link In {"LnkKarteles", "LnkDatagrid"}
                    Dim label = CType(main.Controls(link), LinkLabel)
                    LightButtonTests.Raise(label, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(label.Links(0)))
                Next
            End Using
            ' The expected names must follow the order of the link loop above, since the handler
            ' appends one name for each form it sees.
            Assert.Equal({"frmKartela", "frmDatagrid"}, opened)
        End Using
    End Sub
End Class
