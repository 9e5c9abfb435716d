Partial Class frmMain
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

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents LnkDatagrid As System.Windows.Forms.LinkLabel
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.LnkKarteles = New System.Windows.Forms.LinkLabel()
      Me.LnkDatagrid = New System.Windows.Forms.LinkLabel()
      Me.SuspendLayout()
      '
      'LnkKarteles
      '
      Me.LnkKarteles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
      Me.LnkKarteles.Location = New System.Drawing.Point(32, 72)
      Me.LnkKarteles.Name = "LnkKarteles"
      Me.LnkKarteles.Size = New System.Drawing.Size(344, 24)
      Me.LnkKarteles.TabIndex = 0
      Me.LnkKarteles.TabStop = True
      Me.LnkKarteles.Text = "Επεξεργασία ανά καρτέλα (Cursor processing)"
      '
      'LnkDatagrid
      '
      Me.LnkDatagrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
      Me.LnkDatagrid.Location = New System.Drawing.Point(32, 144)
      Me.LnkDatagrid.Name = "LnkDatagrid"
      Me.LnkDatagrid.Size = New System.Drawing.Size(344, 24)
      Me.LnkDatagrid.TabIndex = 1
      Me.LnkDatagrid.TabStop = True
      Me.LnkDatagrid.Text = "Επεξεργασία με Datagrid (Batch  processing)"
      '
      'frmMain
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(408, 301)
      Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LnkDatagrid, Me.LnkKarteles})
      Me.Name = "frmMain"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "ADONET Control 1.6  Test"
      Me.ResumeLayout(False)

  End Sub
  Friend WithEvents LnkKarteles As System.Windows.Forms.LinkLabel

End Class
