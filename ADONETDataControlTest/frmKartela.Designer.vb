<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKartela
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImgLstToolbarIcons As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents TbrBtnAdd As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFindDoubleEpwnymo As System.Windows.Forms.Button
    Friend WithEvents TbrBtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrBtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataMaqhtes As ADONET_Data_Control.ADONETDC
    Friend WithEvents TbrSeparator1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrBtnRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrSeparator2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrFind As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrSortAsc As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataTaxeis As ADONET_Data_Control.ADONETDC
    Friend WithEvents TbrSortDesc As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDateInsert As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEtosGen As System.Windows.Forms.TextBox
    Friend WithEvents cboTaxeis As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOnoma As System.Windows.Forms.TextBox
    Friend WithEvents chkDiekopse As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEpwnymo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnFilterOff As System.Windows.Forms.Button
    Friend WithEvents btnFilterOn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmKartela))
        Me.ImgLstToolbarIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.TbrBtnAdd = New System.Windows.Forms.ToolBarButton
        Me.TbrBtnSave = New System.Windows.Forms.ToolBarButton
        Me.TbrBtnDelete = New System.Windows.Forms.ToolBarButton
        Me.TbrSeparator1 = New System.Windows.Forms.ToolBarButton
        Me.TbrBtnRefresh = New System.Windows.Forms.ToolBarButton
        Me.TbrSeparator2 = New System.Windows.Forms.ToolBarButton
        Me.TbrFind = New System.Windows.Forms.ToolBarButton
        Me.TbrSortAsc = New System.Windows.Forms.ToolBarButton
        Me.TbrSortDesc = New System.Windows.Forms.ToolBarButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDateInsert = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEtosGen = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtOnoma = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEpwnymo = New System.Windows.Forms.TextBox
        Me.btnFilterOff = New System.Windows.Forms.Button
        Me.btnFilterOn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataMaqhtes = New ADONET_Data_Control.ADONETDC
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkDiekopse = New System.Windows.Forms.CheckBox
        Me.cboTaxeis = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.DataTaxeis = New ADONET_Data_Control.ADONETDC
        Me.btnFindDoubleEpwnymo = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLstToolbarIcons
        '
        Me.ImgLstToolbarIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLstToolbarIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgLstToolbarIcons.ImageStream = CType(resources.GetObject("ImgLstToolbarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstToolbarIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TbrBtnAdd, Me.TbrBtnSave, Me.TbrBtnDelete, Me.TbrSeparator1, Me.TbrBtnRefresh, Me.TbrSeparator2, Me.TbrFind, Me.TbrSortAsc, Me.TbrSortDesc})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImgLstToolbarIcons
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(520, 39)
        Me.ToolBar1.TabIndex = 24
        '
        'TbrBtnAdd
        '
        Me.TbrBtnAdd.ImageIndex = 0
        Me.TbrBtnAdd.Text = "Νέα εγγραφή"
        '
        'TbrBtnSave
        '
        Me.TbrBtnSave.ImageIndex = 1
        Me.TbrBtnSave.Text = "Αποθήκευση"
        '
        'TbrBtnDelete
        '
        Me.TbrBtnDelete.ImageIndex = 2
        Me.TbrBtnDelete.Text = "Διαγραφή"
        '
        'TbrSeparator1
        '
        Me.TbrSeparator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrBtnRefresh
        '
        Me.TbrBtnRefresh.ImageIndex = 3
        Me.TbrBtnRefresh.Text = "Ανανέωση"
        '
        'TbrSeparator2
        '
        Me.TbrSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrFind
        '
        Me.TbrFind.ImageIndex = 4
        Me.TbrFind.Text = "Εύρεση"
        Me.TbrFind.ToolTipText = "Εύρεση"
        '
        'TbrSortAsc
        '
        Me.TbrSortAsc.ImageIndex = 5
        Me.TbrSortAsc.Text = "Ταξ/ση Αύξ"
        Me.TbrSortAsc.ToolTipText = "Ταξινόμηση κατά Επώνυμο, Όνομα Αυξουσα"
        '
        'TbrSortDesc
        '
        Me.TbrSortDesc.ImageIndex = 6
        Me.TbrSortDesc.Text = "Ταξ/ση Φθίν"
        Me.TbrSortDesc.ToolTipText = "Ταξινόμηση κατά Επώνυμο, Όνομα Φθίνουσα"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(280, 24)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "ΚΑΡΤΕΛΑ ΜΑΘΗΤΗ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateInsert
        '
        Me.txtDateInsert.Location = New System.Drawing.Point(120, 200)
        Me.txtDateInsert.Name = "txtDateInsert"
        Me.txtDateInsert.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDateInsert.Size = New System.Drawing.Size(72, 20)
        Me.txtDateInsert.TabIndex = 3
        Me.txtDateInsert.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Ημ/νία Εγγραφής:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEtosGen
        '
        Me.txtEtosGen.Location = New System.Drawing.Point(120, 168)
        Me.txtEtosGen.Name = "txtEtosGen"
        Me.txtEtosGen.Size = New System.Drawing.Size(72, 20)
        Me.txtEtosGen.TabIndex = 2
        Me.txtEtosGen.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(56, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Έτος γενν:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOnoma
        '
        Me.txtOnoma.Location = New System.Drawing.Point(120, 128)
        Me.txtOnoma.Name = "txtOnoma"
        Me.txtOnoma.Size = New System.Drawing.Size(168, 20)
        Me.txtOnoma.TabIndex = 1
        Me.txtOnoma.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Όνομα:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Επώνυμο:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEpwnymo
        '
        Me.txtEpwnymo.Location = New System.Drawing.Point(120, 96)
        Me.txtEpwnymo.Name = "txtEpwnymo"
        Me.txtEpwnymo.Size = New System.Drawing.Size(168, 20)
        Me.txtEpwnymo.TabIndex = 0
        Me.txtEpwnymo.Text = ""
        '
        'btnFilterOff
        '
        Me.btnFilterOff.Location = New System.Drawing.Point(320, 208)
        Me.btnFilterOff.Name = "btnFilterOff"
        Me.btnFilterOff.Size = New System.Drawing.Size(152, 24)
        Me.btnFilterOff.TabIndex = 7
        Me.btnFilterOff.Text = "Απενεργοποίηση φίλτρου"
        '
        'btnFilterOn
        '
        Me.btnFilterOn.Location = New System.Drawing.Point(320, 168)
        Me.btnFilterOn.Name = "btnFilterOn"
        Me.btnFilterOn.Size = New System.Drawing.Size(152, 32)
        Me.btnFilterOn.TabIndex = 6
        Me.btnFilterOn.Text = "Φίλτρο : Γεννημένοι πριν το 1980"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataMaqhtes})
        Me.GroupBox1.Location = New System.Drawing.Point(24, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 64)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'DataMaqhtes
        '
        Me.DataMaqhtes.AllowAdd = True
        Me.DataMaqhtes.AllowDelete = True
        Me.DataMaqhtes.AllowEdit = True
        Me.DataMaqhtes.AutoUpdateAfterMove = True
        Me.DataMaqhtes.BackColorCaption = System.Drawing.Color.WhiteSmoke
        Me.DataMaqhtes.BackColorDown = System.Drawing.Color.Blue
        Me.DataMaqhtes.BackColorOver = System.Drawing.Color.Gold
        Me.DataMaqhtes.Caption = Nothing
        Me.DataMaqhtes.ErrorMsg = Nothing
        Me.DataMaqhtes.FindTypeForString = ADONET_Data_Control.ADONETDC.FindTypeForStringEnum.StartsWith
        Me.DataMaqhtes.Location = New System.Drawing.Point(16, 24)
        Me.DataMaqhtes.MatchCaseForString = True
        Me.DataMaqhtes.Name = "DataMaqhtes"
        Me.DataMaqhtes.PrimaryKeyIncrementalType = ADONET_Data_Control.ADONETDC.PrimaryKeyIncrementalTypeEnum.AutoIncremental
        Me.DataMaqhtes.RefreshAfterInsert = True
        Me.DataMaqhtes.Size = New System.Drawing.Size(208, 24)
        Me.DataMaqhtes.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(328, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Διέκοψε :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDiekopse
        '
        Me.chkDiekopse.Location = New System.Drawing.Point(384, 128)
        Me.chkDiekopse.Name = "chkDiekopse"
        Me.chkDiekopse.Size = New System.Drawing.Size(24, 16)
        Me.chkDiekopse.TabIndex = 5
        '
        'cboTaxeis
        '
        Me.cboTaxeis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxeis.Location = New System.Drawing.Point(384, 96)
        Me.cboTaxeis.Name = "cboTaxeis"
        Me.cboTaxeis.Size = New System.Drawing.Size(64, 21)
        Me.cboTaxeis.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(320, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Τάξη :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DataTaxeis
        '
        Me.DataTaxeis.AllowAdd = True
        Me.DataTaxeis.AllowDelete = True
        Me.DataTaxeis.AllowEdit = True
        Me.DataTaxeis.AutoUpdateAfterMove = True
        Me.DataTaxeis.BackColorCaption = System.Drawing.Color.WhiteSmoke
        Me.DataTaxeis.BackColorDown = System.Drawing.Color.Blue
        Me.DataTaxeis.BackColorOver = System.Drawing.Color.Gold
        Me.DataTaxeis.Caption = Nothing
        Me.DataTaxeis.ErrorMsg = Nothing
        Me.DataTaxeis.FindTypeForString = ADONET_Data_Control.ADONETDC.FindTypeForStringEnum.StartsWith
        Me.DataTaxeis.Location = New System.Drawing.Point(336, 288)
        Me.DataTaxeis.MatchCaseForString = True
        Me.DataTaxeis.Name = "DataTaxeis"
        Me.DataTaxeis.PrimaryKeyIncrementalType = ADONET_Data_Control.ADONETDC.PrimaryKeyIncrementalTypeEnum.AutoIncremental
        Me.DataTaxeis.RefreshAfterInsert = True
        Me.DataTaxeis.Size = New System.Drawing.Size(144, 24)
        Me.DataTaxeis.TabIndex = 41
        Me.DataTaxeis.Visible = False
        '
        'btnFindDoubleEpwnymo
        '
        Me.btnFindDoubleEpwnymo.Location = New System.Drawing.Point(320, 248)
        Me.btnFindDoubleEpwnymo.Name = "btnFindDoubleEpwnymo"
        Me.btnFindDoubleEpwnymo.Size = New System.Drawing.Size(152, 24)
        Me.btnFindDoubleEpwnymo.TabIndex = 42
        Me.btnFindDoubleEpwnymo.Text = "Εύρεση διπλών Επωνύμων"
        '
        'frmKartela
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 317)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFindDoubleEpwnymo, Me.DataTaxeis, Me.Label7, Me.chkDiekopse, Me.cboTaxeis, Me.Label6, Me.GroupBox1, Me.btnFilterOff, Me.btnFilterOn, Me.Label5, Me.txtDateInsert, Me.Label4, Me.txtEtosGen, Me.Label3, Me.txtOnoma, Me.Label2, Me.Label1, Me.txtEpwnymo, Me.ToolBar1})
        Me.Name = "frmKartela"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ADONET Control  Test - Άποψη καρτελών (Cursor processing)"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
