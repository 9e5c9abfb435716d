Partial Class ADONETDC
    Inherits System.Windows.Forms.UserControl

#Region "Components (1-1 Relation)"
    Friend WithEvents LblCaption As System.Windows.Forms.Label
    Friend WithEvents BtnLast As LightButton.LightButton
    Friend WithEvents BtnNext As LightButton.LightButton
    Friend WithEvents BtnPrevious As LightButton.LightButton
    Friend WithEvents BtnFirst As LightButton.LightButton

    Private components As System.ComponentModel.IContainer
#End Region

#Region "Methods Υπαγορευμένες (Overrides)"
    '--------------------------------------------------------------------------------
    ' Καθαρισμός των αντικειμένων του control
    '--------------------------------------------------------------------------------
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            '----------------------------------------------------------------------------
            ' Απαιτείται από το Component Designer
            '----------------------------------------------------------------------------
            If Not (components Is Nothing) Then
                components.Dispose()
                '--------------------------------------------------------------------------
                ' Release Objects
                '--------------------------------------------------------------------------
                ReleaseDataObjects()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

#End Region

#Region "Make Label And Buttons Components"
    '--------------------------------------------------------------------------------
    ' Μέθοδος αναγκαία για Designer Support - Το περιεχόμενο αυτής της 
    ' μεθόδου δεν πρέπει να τροποποιείται από τον code editor.
    '--------------------------------------------------------------------------------
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.BtnFirst = New LightButton.LightButton
        Me.BtnPrevious = New LightButton.LightButton
        Me.BtnLast = New LightButton.LightButton
        Me.BtnNext = New LightButton.LightButton
        Me.LblCaption = New System.Windows.Forms.Label
        Me.SuspendLayout()

        '
        'BtnFirst
        '
        Me.BtnFirst.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.BtnFirst.BackColorDown = System.Drawing.Color.Blue
        Me.BtnFirst.BackColorDown2 = System.Drawing.Color.Aqua
        Me.BtnFirst.BackColorOver = System.Drawing.Color.Gold
        Me.BtnFirst.BackColorOver2 = System.Drawing.Color.Orange
        Me.BtnFirst.Enlarge = False
        Me.BtnFirst.EnlargePercent = "4"
        Me.BtnFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.BtnFirst.ForeColorDown = System.Drawing.Color.LightBlue
        Me.BtnFirst.ForeColorOver = System.Drawing.Color.Red
        Me.BtnFirst.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.BtnFirst.GradientUse = False
        Me.BtnFirst.Location = New System.Drawing.Point(8, 64)
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.Size = New System.Drawing.Size(27, 16)
        Me.BtnFirst.TabIndex = 0
        Me.BtnFirst.TabStop = False
        Me.BtnFirst.Text = "I<"
        '
        'BtnPrevious
        '
        Me.BtnPrevious.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.BtnPrevious.BackColorDown = System.Drawing.Color.Blue
        Me.BtnPrevious.BackColorDown2 = System.Drawing.Color.Aqua
        Me.BtnPrevious.BackColorOver = System.Drawing.Color.Gold
        Me.BtnPrevious.BackColorOver2 = System.Drawing.Color.Orange
        Me.BtnPrevious.Enlarge = False
        Me.BtnPrevious.EnlargePercent = "4"
        Me.BtnPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.BtnPrevious.ForeColorDown = System.Drawing.Color.LightBlue
        Me.BtnPrevious.ForeColorOver = System.Drawing.Color.Red
        Me.BtnPrevious.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.BtnPrevious.GradientUse = False
        Me.BtnPrevious.Location = New System.Drawing.Point(32, 64)
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.Size = New System.Drawing.Size(27, 16)
        Me.BtnPrevious.TabIndex = 1
        Me.BtnPrevious.TabStop = False
        Me.BtnPrevious.Text = "<"
        '
        'BtnLast
        '
        Me.BtnLast.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.BtnLast.BackColorDown = System.Drawing.Color.Blue
        Me.BtnLast.BackColorDown2 = System.Drawing.Color.Aqua
        Me.BtnLast.BackColorOver = System.Drawing.Color.Gold
        Me.BtnLast.BackColorOver2 = System.Drawing.Color.Orange
        Me.BtnLast.Enlarge = False
        Me.BtnLast.EnlargePercent = "4"
        Me.BtnLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.BtnLast.ForeColorDown = System.Drawing.Color.LightBlue
        Me.BtnLast.ForeColorOver = System.Drawing.Color.Red
        Me.BtnLast.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.BtnLast.GradientUse = False
        Me.BtnLast.Location = New System.Drawing.Point(160, 64)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(27, 16)
        Me.BtnLast.TabIndex = 2
        Me.BtnLast.TabStop = False
        Me.BtnLast.Text = ">I"
        '
        'BtnNext
        '
        Me.BtnNext.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.BtnNext.BackColorDown = System.Drawing.Color.Blue
        Me.BtnNext.BackColorDown2 = System.Drawing.Color.Aqua
        Me.BtnNext.BackColorOver = System.Drawing.Color.Gold
        Me.BtnNext.BackColorOver2 = System.Drawing.Color.Orange
        Me.BtnNext.Enlarge = False
        Me.BtnNext.EnlargePercent = "4"
        Me.BtnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.BtnNext.ForeColorDown = System.Drawing.Color.LightBlue
        Me.BtnNext.ForeColorOver = System.Drawing.Color.Red
        Me.BtnNext.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.BtnNext.GradientUse = False
        Me.BtnNext.Location = New System.Drawing.Point(136, 64)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(27, 16)
        Me.BtnNext.TabIndex = 3
        Me.BtnNext.TabStop = False
        Me.BtnNext.Text = ">"
        '
        'LblCaption
        '
        Me.LblCaption.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblCaption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCaption.Location = New System.Drawing.Point(56, 64)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(80, 16)
        Me.LblCaption.TabIndex = 4
        Me.LblCaption.Text = "ADONetDC"
        Me.LblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ADONETDC
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblCaption, Me.BtnNext, Me.BtnLast, Me.BtnPrevious, Me.BtnFirst})
        Me.Name = "ADONETDC"
        Me.Size = New System.Drawing.Size(216, 144)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
