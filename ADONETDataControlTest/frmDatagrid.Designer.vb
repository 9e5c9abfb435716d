<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatagrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataMaqhtes As ADONET_Data_Control.ADONETDC
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancelChanges As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDatabase As System.Windows.Forms.Button
    Friend WithEvents btnMoveLast As System.Windows.Forms.Button
    Friend WithEvents LblCount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnMoveFirst As System.Windows.Forms.Button
    Friend WithEvents grdMaqhtes As System.Windows.Forms.DataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DataMaqhtes = New ADONET_Data_Control.ADONETDC
        Me.grdMaqhtes = New System.Windows.Forms.DataGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblCount = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnMoveFirst = New System.Windows.Forms.Button
        Me.btnMoveLast = New System.Windows.Forms.Button
        Me.btnUpdateDatabase = New System.Windows.Forms.Button
        Me.btnCancelChanges = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdMaqhtes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ΜΑΘΗΤΕΣ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdMaqhtes
        '
        Me.grdMaqhtes.CaptionVisible = False
        Me.grdMaqhtes.DataMember = ""
        Me.grdMaqhtes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdMaqhtes.Location = New System.Drawing.Point(8, 40)
        Me.grdMaqhtes.Name = "grdMaqhtes"
        Me.grdMaqhtes.Size = New System.Drawing.Size(504, 208)
        Me.grdMaqhtes.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Πλοήγηση :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DataMaqhtes
        '
        Me.DataMaqhtes.AllowAdd = True
        Me.DataMaqhtes.AllowDelete = True
        Me.DataMaqhtes.AllowEdit = True
        Me.DataMaqhtes.AutoUpdateAfterMove = False
        Me.DataMaqhtes.BackColorCaption = System.Drawing.Color.WhiteSmoke
        Me.DataMaqhtes.BackColorDown = System.Drawing.Color.Blue
        Me.DataMaqhtes.BackColorOver = System.Drawing.Color.Gold
        Me.DataMaqhtes.Caption = Nothing
        Me.DataMaqhtes.ErrorMsg = Nothing
        Me.DataMaqhtes.Location = New System.Drawing.Point(88, 256)
        Me.DataMaqhtes.Name = "DataMaqhtes"
        Me.DataMaqhtes.RefreshAfterInsert = True
        Me.DataMaqhtes.Size = New System.Drawing.Size(208, 24)
        Me.DataMaqhtes.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(328, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Πλήθος μαθητών :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblCount
        '
        Me.LblCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCount.Location = New System.Drawing.Point(456, 256)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(56, 20)
        Me.LblCount.TabIndex = 5
        Me.LblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnCancelChanges, Me.btnUpdateDatabase, Me.btnMoveLast, Me.btnMoveFirst})
        Me.Panel1.Location = New System.Drawing.Point(8, 288)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(504, 40)
        Me.Panel1.TabIndex = 6
        '
        'btnMoveFirst
        '
        Me.btnMoveFirst.Location = New System.Drawing.Point(8, 6)
        Me.btnMoveFirst.Name = "btnMoveFirst"
        Me.btnMoveFirst.Size = New System.Drawing.Size(72, 24)
        Me.btnMoveFirst.TabIndex = 0
        Me.btnMoveFirst.Text = "Πρώτη"
        Me.ToolTip1.SetToolTip(Me.btnMoveFirst, "Μετακίνηση στην πρώτη εγγραφή")
        '
        'btnMoveLast
        '
        Me.btnMoveLast.Location = New System.Drawing.Point(88, 6)
        Me.btnMoveLast.Name = "btnMoveLast"
        Me.btnMoveLast.Size = New System.Drawing.Size(72, 24)
        Me.btnMoveLast.TabIndex = 1
        Me.btnMoveLast.Text = "Τελευταία"
        Me.ToolTip1.SetToolTip(Me.btnMoveLast, "Μετακίνηση στην τελευταία εγγραφή")
        '
        'btnUpdateDatabase
        '
        Me.btnUpdateDatabase.Location = New System.Drawing.Point(176, 6)
        Me.btnUpdateDatabase.Name = "btnUpdateDatabase"
        Me.btnUpdateDatabase.Size = New System.Drawing.Size(104, 24)
        Me.btnUpdateDatabase.TabIndex = 2
        Me.btnUpdateDatabase.Text = "Αποθήκευση"
        Me.ToolTip1.SetToolTip(Me.btnUpdateDatabase, "Αποθήκευση των αλλαγών στη Βάση")
        '
        'btnCancelChanges
        '
        Me.btnCancelChanges.Location = New System.Drawing.Point(288, 6)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.Size = New System.Drawing.Size(120, 24)
        Me.btnCancelChanges.TabIndex = 3
        Me.btnCancelChanges.Text = "Ακύρωση αλλαγών"
        Me.ToolTip1.SetToolTip(Me.btnCancelChanges, "Ακύρωση των αλλαγών μετά την τελευταία αποθήκευση")
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(416, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Κλείσιμο"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Κλείσιμο της φόρμας")
        '
        'frmDatagrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 337)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.LblCount, Me.Label2, Me.DataMaqhtes, Me.Label3, Me.grdMaqhtes, Me.Label1})
        Me.Name = "frmDatagrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ADONET Control  Test - Επεξεργασία με Datagrid (Batch processing)"
        CType(Me.grdMaqhtes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
