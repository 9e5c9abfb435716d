Imports System.Windows.Forms
Imports System.Windows.Forms.Button
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.FontFamily
<AttributeUsageAttribute(AttributeTargets.All)> _
Public Class LightButton : Inherits Button
    '
    'Event για αντίδραση σε αλλαγή κατάσαταση του Button
    Event StatusButtonChanged(ByVal NewStatus As StatusButtonEnum)

    ''' <summary>
    ''' These numeric values are what StatusButtonChanged handlers receive.
    ''' </summary>
    Enum StatusButtonEnum
        StatusOver = 1
        StatusDown = 2
        StatusUp = 3
        StatusLeave = 4
    End Enum



    'Μεταβλητή για χειρισμό OnPaint
    Private _first_time As Boolean = True
    'Για το size του button που έχει τεθεί σε designtime
    Private _rectOriginal As Rectangle


    'Τιμές Normal
    Private _BackColorNormal As Color
    Private _BackColorNormal2 As Color
    Private _ForeColorNormal As Color
    'Τιμή που θα δείχνει σε ποιό state είναι το Button
    Private _WhatMouseStatus As String

    'Θέσεις και dimensions για S.B. 
    Private Structure SpaceButton
        Dim Location As Point
        Dim Size As Size
    End Structure

    'Μεταβλητή για Small Big
    Private _SpcButton As SpaceButton

    'Μεταβλητή για FOnt
    Private _FontButton As Font

    Private components As System.ComponentModel.IContainer


#Region "Private Properties"
    Private _BackColor2 As Color
#End Region

    '#######################################################################
    ' Color Properties       *****EVERYWHERE NEEDS Refresh & Gradient*****
    '#######################################################################

    'Δεύτερο χρώμα στο ΒackColor αν χρησιμοποιηθεί GradientUse
    <Category("Appearance"), Description("Το 2o χρώμα φόντου του button για Gradient"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColor2() As Color
        Get
            Return _BackColor2
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_BackColor2) Then
                _BackColor2 = Value
                ' BackColor2 is read only by the gradient paint, so a repaint is needed only when
                ' the gradient is on.
                If GradientUse Then
                    Me.Refresh()
                End If
            End If
        End Set
    End Property

#Region "Private Properties"
    Private _BackColorOver As Color
    Private _BackColorOver2 As Color
    Private _ForeColorOver As Color
#End Region

    'Color που θα πάρει το background όταν είναι mouse over
    <Category("Appearance"), Description("Το χρώμα φόντου του button σε mouse over κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorOver() As Color
        Get
            Return _BackColorOver
        End Get
        Set(ByVal Value As Color)
            ' The hover and press colours are read only on the next mouse state change, so setting
            ' them does not repaint.
            If Not Value.Equals(_BackColorOver) Then _BackColorOver = Value
        End Set
    End Property

    'Δεύτερο Color που θα πάρει το background όταν είναι mouse over & GradientUse
    <Category("Appearance"), Description("Το 2o χρώμα φόντου του button σε mouse over κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorOver2() As Color
        Get
            Return _BackColorOver2
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_BackColorOver2) Then _BackColorOver2 = Value
        End Set
    End Property

    'Color που θα πάρει το Text όταν είναι mouse over
    <Category("Appearance"), Description("Το χρώμα του κειμένου του button σε mouse over κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorOver() As Color
        Get
            Return _ForeColorOver
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_ForeColorOver) Then _ForeColorOver = Value
        End Set
    End Property

#Region "Private Properties"
    Private _BackColorDown As Color
    Private _BackColorDown2 As Color
    Private _ForeColorDown As Color
#End Region

    'Color που θα πάρει το background όταν θα πατηθεί
    <Category("Appearance"), Description("Το χρώμα φόντου του button σε mouse down κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorDown() As Color
        Get
            Return _BackColorDown
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_BackColorDown) Then _BackColorDown = Value
        End Set
    End Property

    'Δεύτερο Color που θα πάρει το background όταν θα πατηθεί
    <Category("Appearance"), Description("Το 2o χρώμα φόντου του button σε mouse down κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorDown2() As Color
        Get
            Return _BackColorDown2
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_BackColorDown2) Then _BackColorDown2 = Value
        End Set
    End Property

    'Color που θα πάρει το Text όταν θα πατηθεί
    <Category("Appearance"), Description("Το χρώμα του κειμένου του button σε mouse down κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorDown() As Color
        Get
            Return _ForeColorDown
        End Get
        Set(ByVal Value As Color)
            If Not Value.Equals(_ForeColorDown) Then _ForeColorDown = Value
        End Set
    End Property

    'Η κατεύθυνση του Gradient
    <Category("Appearance"), Description("H κατεύθυνση του Gradient"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property GradientDirection() As Drawing2D.LinearGradientMode
        Get
            Return _GradientDirection
        End Get
        Set(ByVal Value As Drawing2D.LinearGradientMode)
            ' Repaints only when the direction actually changes.
            If _GradientDirection <> Value Then
                _GradientDirection = Value
                Refresh()
            End If
        End Set
    End Property
    Private _GradientDirection As LinearGradientMode

    'Να χρησιμοποιηθεί Gradient;
    <Category("Appearance"), Description("Να χρησιμοποιηθεί χρώμα Gradient;"), _
        BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property GradientUse() As Boolean
        Get
            Return _GradientUse
        End Get
        Set(ByVal Value As Boolean)
            ' Turning the gradient on or off repaints at once, and assigning the current value
            ' does nothing.
            If _GradientUse <> Value Then
                _GradientUse = Value
                Refresh()

            End If
        End Set
    End Property
    Private _GradientUse As Boolean

    '#####################################################
    ' About Prop
    '#####################################################

    <Category("Appearance"), Description("Περί"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Overloads ReadOnly Property About() As String
        Get
            Return _strAbout
        End Get
    End Property
    Private _strAbout As String

    '#####################################################
    ' Enlarge Props
    '#####################################################

    '
    'Μέγεθος ποσοστό μεγέθυνσης
    <Category("Appearance"), Description("Ποσοστό μεγέθυνσης"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property EnlargePercent() As String
        Get
            Return _EnlargePerc
        End Get
        Set(ByVal Value As String)
            Try
                ' The text is converted with the current culture. A non-numeric value shows an
                ' error box and keeps the previous percentage.
                If _EnlargePerc <> CDbl(Value) Then
                    _EnlargePerc = CSng(Value)
                End If
            Catch
                MessageBox.Show("Πρέπει να δώσετε αριθμό", "Λάθος τιμή στο " & _
                    "EnlargePercent", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Set
    End Property
    Private _EnlargePerc As Single


    'Μεταβλητή Enlarge
    <Category("Appearance"), Description("Μεγέθυνση ή όχι σε mouse over κατάσταση"), _
    BrowsableAttribute(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property Enlarge() As Boolean
        Get
            Return _Enlarge
        End Get
        Set(ByVal Value As Boolean)
            If _Enlarge <> Value Then
                _Enlarge = Value
            End If
        End Set
    End Property
    Private _Enlarge As Boolean

    Dim _fabout As frmAbout
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Αρχικοποίηση μεταβλητών
        _WhatMouseStatus = "Normal"
        GradientUse = False
        GradientDirection = LinearGradientMode.ForwardDiagonal
        BackColor2 = Color.WhiteSmoke
        BackColorOver = Color.Gold
        BackColorOver2 = Color.Orange
        BackColorDown = Color.Blue
        BackColorDown2 = Color.Aqua
        ForeColorOver = Color.Red
        ForeColorDown = Color.LightBlue
        Enlarge = False
        ' The integer is implicitly converted to the string "4", which the setter converts back to
        ' a number.
        EnlargePercent = 4
        ' The default size is set before the bounds are saved, so "Small" restores 96 x 24 if no
        ' "Big" has run.
        Me.Size = New System.Drawing.Size(96, 24)
        ' Assigning Nothing to the structure resets its location and size to their defaults before
        ' they are filled.
        _SpcButton = Nothing
        _SpcButton.Location = Me.Location
        _SpcButton.Size = Me.Size

        'About stuff
        _fabout = New frmAbout()
        _strAbout = "LightButton Ver 1.1 - By Alex Example"
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'LightButton
        '
        Me.Name = "LightButton"

    End Sub

    '#############################################################################
    ' SizeButton
    ' Αλλαγή Μεγέθους στο Button για μεγέθυνση και σμίκρυνση
    '#############################################################################
    Private Sub SizeButton(ByVal Direction As String)
        Dim spc As Integer
        ' Direction is matched as an exact string, and any other value changes nothing.
        Select Case Direction

            ' "Big" saves the current bounds before growing so that "Small" can restore them
            ' exactly. A second "Big" without a "Small" in between would overwrite the saved
            ' bounds with the enlarged ones.
            Case "Big"
                ' Αποθήκευση θέσης και Size σε private πεδίο
                _SpcButton.Location = Me.Location
                _SpcButton.Size = Me.Size

                ' Υπολογισμός spcacing
                spc = CInt(Me.Width * CDbl(Me.EnlargePercent) / 100)

                ' spc is EnlargePercent of the current width, rounded by CInt. With width 96 and 4
                ' percent, 3.84 rounds to 4, so the button moves 4 left and up and grows by 8 in
                ' each dimension, staying centred on its old position.
                Me.Left -= spc
                Me.Top -= spc
                Me.Width += spc * 2
                Me.Height += spc * 2

            ' Restores the bounds saved by the last "Big". Before any "Big" these are the bounds
            ' set in the constructor.
            Case "Small"
                Me.Location = _SpcButton.Location
                Me.Size = _SpcButton.Size

        End Select
    End Sub


    '###########################################################################
    '                 ***********          ******************
    '                 ***********          MOUSE EVENTS
    '                 ***********          ******************
    '###########################################################################

    '
    'MouseEnter
    '
    Private Sub LightButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        'Savings :
        _BackColorNormal = Me.BackColor
        ' The normal colours are captured again on every enter, so changes made while the pointer
        ' is outside survive the next leave. MouseLeave and MouseUp restore from these fields.
        _BackColorNormal2 = Me.BackColor2
        _ForeColorNormal = Me.ForeColor

        Me.BackColor = BackColorOver
        Me.BackColor2 = BackColorOver2
        Me.ForeColor = ForeColorOver
        ' Keeps the current font so MouseLeave can put back the non-bold style.
        _FontButton = Me.Font
        Me.Font = New Font(Me.Font, FontStyle.Bold)


        'Aνάλογα με το αν το Enlarge είναι true
        If Enlarge Then SizeButton("Big")
        ' Στο τέλος ανάλογα το Status του Buton να ανανεώσει το UI
        _WhatMouseStatus = "Over"
        ' The status is set before Refresh so OnPaint picks the hover colours. The event is raised
        ' only after the repaint.
        Refresh()
        'Aποστολή μηνύματος αλλαγής του status του button
        RaiseEvent StatusButtonChanged(StatusButtonEnum.StatusOver)

    End Sub

    '
    'MouseLeave
    '
    Private Sub LightButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Me.BackColor = _BackColorNormal
        Me.BackColor2 = _BackColorNormal2
        Me.ForeColor = _ForeColorNormal
        ' The bold font that MouseEnter made is released once the kept one is back.
        Dim FontBold As Font = Me.Font
        Me.Font = _FontButton
        FontBold.Dispose()
        ' Cleared after restoring, and the next MouseEnter captures it again.
        _FontButton = Nothing
        If Enlarge Then SizeButton("Small")
        _WhatMouseStatus = "Normal"
        Refresh()
        'Aποστολή μηνύματος αλλαγής του status του button
        RaiseEvent StatusButtonChanged(StatusButtonEnum.StatusLeave)

    End Sub

    '
    'MouseDown
    '
    Private Sub LightButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Only the left button changes the state.
        If e.Button = MouseButtons.Left Then
            Me.BackColor = BackColorDown
            BackColorDown2 = _BackColorDown2
            Me.ForeColor = ForeColorDown
            _WhatMouseStatus = "Down"
            Refresh()
            'Aποστολή μηνύματος αλλαγής του status του button
            RaiseEvent StatusButtonChanged(StatusButtonEnum.StatusDown)

        End If
    End Sub

    '
    'MouseUp
    '
    Private Sub LightButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            ' MouseUp restores the normal colours while the pointer may still be over the button.
            ' The bold font and any enlargement remain until MouseLeave.
            Me.BackColor = _BackColorNormal
            Me.BackColor2 = _BackColorNormal2
            Me.ForeColor = _ForeColorNormal
            _WhatMouseStatus = "Normal"
            Refresh()
            'Aποστολή μηνύματος αλλαγής του status του button
            RaiseEvent StatusButtonChanged(StatusButtonEnum.StatusUp)

        End If
    End Sub

    '###################################################################
    ' OnPaint : Κυρίως μέρος για σχηματισμό χρώματος 
    '###################################################################
    Protected Overloads Overrides Sub OnPaint(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' The base button paints first, and the gradient, border and text are drawn over it only
        ' when GradientUse is set.
        MyBase.OnPaint(pevent)

        'Αν το Gradient είναι true
        If GradientUse Then

            ' Για σχηματισμό
            Dim MainGradient As LinearGradientBrush
            Dim TextBrush As Brush

            Dim BC1 As Color ' Μεταβλητή BackColor
            Dim BC2 As Color ' Μεταβλητή BackColor2
            Dim FC As Color ' Μεταβλητή ForeColor

            Dim UsePen As Pen ' Για περιγράμμα 

            Dim RectCurrent As Rectangle ' Το rectangle για σχηματισμό

            Dim SizeFText As SizeF ' Μέγεθος κειμένου για DrawSring
            Dim LRect As RectangleF ' Η θέση του κειμένου για DrawString

            ' Ορίζουμε BackColors & ForeColor
            Select Case _WhatMouseStatus
                ' OnPaint chooses colours from the status string, so values assigned to
                ' _WhatMouseStatus must be exactly "Normal", "Over" or "Down".
                Case "Normal"
                    BC1 = Me.BackColor
                    BC2 = Me.BackColor2
                    FC = Me.ForeColor
                Case "Over"
                    BC1 = Me.BackColorOver
                    BC2 = Me.BackColorOver2
                    FC = Me.ForeColorOver
                Case "Down"
                    BC1 = Me.BackColorDown
                    BC2 = Me.BackColorDown2
                    FC = Me.ForeColorDown
            End Select

            'Αν είναι first_time το OnPaint να αποθηκευτεί το Rectangle που ορίστηκε stn design Time
            If _first_time Then
                'Αποθήκευση του αρχικού rectangle του button
                _rectOriginal = Me.ClientRectangle
                ' The first paint after a resize stores the client area as the drawing bounds.
                ' Later paints reuse it.
                _first_time = False
            End If

            'Το rectangle για σχηματισμό
            RectCurrent = _rectOriginal
            ' Main Brush Objects
            MainGradient = New LinearGradientBrush(RectCurrent, BC1, BC2, Me.GradientDirection)
            UsePen = New Pen(Drawing.Color.Black, 2)
            TextBrush = New SolidBrush(FC)

            With pevent.Graphics
                'Σχηματισμός
                .FillRectangle(MainGradient, RectCurrent)
                'Περιγράμματα
                .DrawRectangle(UsePen, RectCurrent)
                .DrawLine(UsePen, RectCurrent.Left, RectCurrent.Bottom - 2, RectCurrent.Right, RectCurrent.Bottom - 2)
                .DrawLine(UsePen, RectCurrent.Right - 2, RectCurrent.Top, RectCurrent.Right - 2, RectCurrent.Bottom)
                'Υπολογισμός θέσης και dimensions του κειμένου με βάση το rectangle
                SizeFText = .MeasureString(Me.Text, Me.Font)
                LRect.Width = SizeFText.Width
                LRect.Height = SizeFText.Height
                ' Text is centred in the stored rectangle. For example, width 96 with text 40 wide
                ' gives X = 28.
                LRect.X = (_rectOriginal.Width - LRect.Width) / 2
                LRect.Y = (_rectOriginal.Height - LRect.Height) / 2
                .DrawString(Me.Text, Me.Font, TextBrush, LRect)
            End With

            'Cleanup
            RectCurrent = Nothing
            LRect = Nothing
            MainGradient.Dispose()
            UsePen.Dispose()
            TextBrush.Dispose()

        Else

        End If

    End Sub

    '
    ' Για να ανανεωθεί το UI
    '
    Protected Overloads Overrides Sub OnResize(ByVal e As System.EventArgs)

        MyBase.OnResize(e)
        ' Resetting the flag makes the next paint capture the rectangle at the new size.
        _first_time = True
        Me.Refresh()
    End Sub

    '
    '    Για ανανέωση αν αλλάξει το backcolor από designtime
    '
    Protected Overloads Overrides Sub OnBackColorChanged(ByVal e As System.EventArgs)

        MyBase.OnBackColorChanged(e)
        ' BackColor takes part in the custom painting only when the gradient is on.
        If GradientUse Then Me.Refresh()
    End Sub

    '
    ' The background is painted as the base Button paints it; OnPaint draws the rest.
    '
    Protected Overloads Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaintBackground(pevent)
    End Sub

    '
    ' Για να ανανεωθέι το UI
    '
    Protected Overloads Overrides Sub OnGotFocus(ByVal e As System.EventArgs)

        MyBase.OnGotFocus(e)
        Me.Refresh()
    End Sub

End Class
