Option Explicit

Public Class frmMain

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
  End Sub

  <STAThread()> _
  Public Shared Sub Main()
    Application.Run(New frmMain)
  End Sub

  Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaintBackground(pevent)
    'if you want to leave the windows draw a solid background then paint your
    'gradient brush here.  If you draw the background here, but do not call
    'base.OnPaintBackground(pevent) then gradients will be drawn over the background you have elected
    'to draw in this method.  Unless you are looking for special effects, don't do this
    Dim drawArea As New Rectangle(0, 0, Width, Height)
    Dim gb As New Drawing2D.LinearGradientBrush(drawArea, Color.Orange, Color.Yellow, Drawing2D.LinearGradientMode.ForwardDiagonal)
    pevent.Graphics.FillRectangle(gb, drawArea)
    drawArea = Nothing
    gb.Dispose()


  End Sub

  Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
    MyBase.OnResize(e)
    ' Forces a full repaint so the diagonal gradient is recomputed for the new size. Otherwise
    ' only newly exposed areas repaint and the old gradient stays elsewhere.
    Me.Refresh()
  End Sub

  Private Sub LnkKarteles_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkKarteles.LinkClicked
    ' The wait cursor covers building the form and resets once the dialog runs its message loop.
    Cursor.Current = Cursors.WaitCursor
    Dim Test As New frmKartela
    Test.ShowDialog()
    ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
    Test.Dispose()
  End Sub

  Private Sub LnkDatagrid_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkDatagrid.LinkClicked
    Cursor.Current = Cursors.WaitCursor
    Dim Test As New frmDatagrid
    Test.ShowDialog()
    Test.Dispose()
  End Sub
End Class

Module Module1
  ''' <summary>
  ''' The relative data source resolves against the current working directory.
  ''' </summary>
  Public strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=ΜΑΘΗΤΕΣ.MDB"
  Public strFind As Object()


End Module
