Public Class frmCriteria
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only the boxes that are filled become field/value pairs for RsFind; with both empty
        ' strFind is Nothing. btnOK closes the dialog with DialogResult.OK.
        Dim Criteria As New ArrayList
        If txtEpwnymo.TextLength > 0 Then Criteria.AddRange(New Object() {"ΕΠΩΝΥΜΟ", txtEpwnymo.Text})
        If txtOnoma.TextLength > 0 Then Criteria.AddRange(New Object() {"ΟΝΟΜΑ", txtOnoma.Text})
        If Criteria.Count > 0 Then
            strFind = Criteria.ToArray()
        Else
            strFind = Nothing
        End If
    End Sub
End Class
