' Fills the form's repainted area with a gold-to-orange backward-diagonal gradient, making and
' disposing a new brush on each paint.
Imports System.Drawing
Public Class frmAbout : Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim brs As Drawing2D.LinearGradientBrush

        ' The gradient is sized to the clip rectangle, so each repainted region shows the full run
        ' from gold to orange.
        brs = New Drawing2D.LinearGradientBrush(e.ClipRectangle, Color.Gold, Color.Orange, Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(brs, e.ClipRectangle)

        brs.Dispose()

    End Sub
End Class
