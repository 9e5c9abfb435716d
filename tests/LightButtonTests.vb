<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class LightButtonTests

    ''' <summary>Raises a control's protected On... method, as Windows Forms does for real input.</summary>
    Friend Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As Object)
        ' BindingFlags.NonPublic reaches the protected On... methods. The lookup is by name and
        ' the argument's runtime type, so a Nothing argument cannot be raised.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    <Fact>
    Public Sub HoverAndPressChangeColoursAndRaiseStatus()
        Dim btn As New LightButton.LightButton
        Dim states As New List(Of LightButton.LightButton.StatusButtonEnum)
        AddHandler btn.StatusButtonChanged, Sub(s) states.Add(s)
        btn.BackColor = Color.White
        btn.ForeColor = Color.Black
        ' Plain White and Black are set first, so the colours restored after MouseUp and
        ' MouseLeave can be told apart from the hover and press colours.
        Dim left As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

        Raise(btn, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(Color.Gold, btn.BackColor)
        Assert.Equal(Color.Red, btn.ForeColor)
        Assert.True(btn.Font.Bold)
        Raise(btn, "OnMouseDown", left)
        Assert.Equal(Color.Blue, btn.BackColor)
        Assert.Equal(Color.LightBlue, btn.ForeColor)
        ' MouseUp brings BackColor back to White, the colour before the hover, while still over
        ' the button.
        Raise(btn, "OnMouseUp", left)
        Assert.Equal(Color.White, btn.BackColor)
        Raise(btn, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(Color.White, btn.BackColor)
        Assert.Equal(Color.Black, btn.ForeColor)
        Assert.False(btn.Font.Bold)

        ' StatusButtonChanged fires once per transition, in the order enter, down, up, leave.
        Assert.Equal("StatusOver StatusDown StatusUp StatusLeave", String.Join(" ", states))
    End Sub

    <Fact>
    Public Sub GradientUsePaintsFromBackColorToBackColor2()
        Dim btn As New LightButton.LightButton With {.BackColor = Color.Red, .BackColor2 = Color.Blue}
        btn.GradientUse = True
        Dim bmp As New Bitmap(btn.Width, btn.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            Raise(btn, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, btn.Width, btn.Height)))
        End Using
        ' ForwardDiagonal: BackColor at the top left, BackColor2 at the bottom right, inside the border.
        Dim topLeft As Color = bmp.GetPixel(4, 4)
        ' The samples sit a few pixels in from each edge so the border is not read. The thresholds
        ' leave room for the blend near the corners.
        Dim bottomRight As Color = bmp.GetPixel(btn.Width - 6, btn.Height - 6)
        Assert.True(topLeft.R > 200 AndAlso topLeft.B < 60, topLeft.ToString())
        Assert.True(bottomRight.B > 200 AndAlso bottomRight.R < 60, bottomRight.ToString())

        ' Painting the background starts no paint of its own, which would re-enter painting.
        Using host As New Form
            host.Controls.Add(btn)
            host.Show()
            Dim paints As Integer
            AddHandler btn.Paint, Sub() paints += 1
            Using g As Graphics = btn.CreateGraphics()
                ' Paint events are counted while OnPaintBackground runs, and zero means painting
                ' the background triggered no paint.
                Raise(btn, "OnPaintBackground", New PaintEventArgs(g, btn.ClientRectangle))
            End Using
            Assert.Equal(0, paints)
        End Using
    End Sub

    <Fact>
    Public Sub EnlargeGrowsOnHoverAndShrinksBackOnLeave()
        ' The default size is 96 by 24. 4 percent of 24 would round to 1, yet the height also
        ' grows by 4 on each side, so the growth comes from the width alone.
        Dim btn As New LightButton.LightButton With {.Enlarge = True, .Location = New Point(50, 50)}

        Raise(btn, "OnMouseEnter", EventArgs.Empty)
        ' 4 percent of the 96 pixel width rounds to 4 on every side.
        Assert.Equal(New Rectangle(46, 46, 104, 32), btn.Bounds)
        Raise(btn, "OnMouseLeave", EventArgs.Empty)
        ' Leaving restores the exact bounds from before the hover.
        Assert.Equal(New Rectangle(50, 50, 96, 24), btn.Bounds)
    End Sub
End Class
