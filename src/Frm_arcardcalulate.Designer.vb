<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcardcalulate))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.TxtDaypay = New DevExpress.XtraEditors.DateEdit()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtContractno = New System.Windows.Forms.TextBox()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnCalmoney = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtBeginpay = New DevExpress.XtraEditors.CalcEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtEndpay = New DevExpress.XtraEditors.CalcEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboFinetype = New System.Windows.Forms.ComboBox()
        Me.GridControlCard = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCard = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Dateline = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Totalday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Loan_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Interres_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Tax_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.All_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelRealpay = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtTotalpay = New DevExpress.XtraEditors.CalcEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtTotaladjust = New DevExpress.XtraEditors.CalcEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtReduceclose = New DevExpress.XtraEditors.CalcEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtTotalservice = New DevExpress.XtraEditors.CalcEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtTotaldeposit = New DevExpress.XtraEditors.CalcEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxClose = New System.Windows.Forms.CheckBox()
        Me.TxtRealpay = New DevExpress.XtraEditors.CalcEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtDaypay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaypay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaladjust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalservice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaldeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRealpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(89, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)     "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(125, 28)
        Me.ToolStripPrint.Text = "ใบเสร็จรับเงิน (F5)"
        Me.ToolStripPrint.ToolTipText = "ออกใบเสร็จรับเงิน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.Location = New System.Drawing.Point(606, 135)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(51, 13)
        Me.Label41.TabIndex = 506
        Me.Label41.Text = "นำส่งภาษี"
        '
        'ComboArtype
        '
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboArtype.Location = New System.Drawing.Point(663, 132)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(48, 21)
        Me.ComboArtype.TabIndex = 5
        '
        'TxtDaypay
        '
        Me.TxtDaypay.EditValue = Nothing
        Me.TxtDaypay.Location = New System.Drawing.Point(328, 106)
        Me.TxtDaypay.Name = "TxtDaypay"
        Me.TxtDaypay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaypay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaypay.Size = New System.Drawing.Size(142, 20)
        Me.TxtDaypay.TabIndex = 1
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(328, 158)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(383, 20)
        Me.TxtArname.TabIndex = 7
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(83, 158)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(160, 20)
        Me.TxtArtitle.TabIndex = 6
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(83, 106)
        Me.TxtContractno.MaxLength = 20
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(160, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(83, 131)
        Me.TxtIDCard.MaxLength = 20
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(160, 20)
        Me.TxtIDCard.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(253, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 505
        Me.Label9.Text = "ชื่อผู้ทำสัญญา"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 161)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 504
        Me.Label8.Text = "คำนำหน้าชื่อ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(270, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 503
        Me.Label3.Text = "วันที่ชำระ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 501
        Me.Label1.Text = "เลขที่สัญญา"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 502
        Me.Label5.Text = "รหัสลูกหนี้"
        '
        'BtnCalmoney
        '
        Me.BtnCalmoney.BackColor = System.Drawing.Color.White
        Me.BtnCalmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalmoney.ForeColor = System.Drawing.Color.Black
        Me.BtnCalmoney.Image = CType(resources.GetObject("BtnCalmoney.Image"), System.Drawing.Image)
        Me.BtnCalmoney.Location = New System.Drawing.Point(717, 106)
        Me.BtnCalmoney.Name = "BtnCalmoney"
        Me.BtnCalmoney.Size = New System.Drawing.Size(113, 99)
        Me.BtnCalmoney.TabIndex = 550
        Me.BtnCalmoney.TabStop = False
        Me.BtnCalmoney.Text = "คำนวณค่างวด"
        Me.BtnCalmoney.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalmoney.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalmoney.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 553
        Me.Label4.Text = "ตั้งแต่งวด"
        '
        'TxtBeginpay
        '
        Me.TxtBeginpay.Location = New System.Drawing.Point(83, 184)
        Me.TxtBeginpay.Name = "TxtBeginpay"
        Me.TxtBeginpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtBeginpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBeginpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtBeginpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBeginpay.Properties.Mask.EditMask = "n2"
        Me.TxtBeginpay.Size = New System.Drawing.Size(160, 20)
        Me.TxtBeginpay.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(284, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 555
        Me.Label6.Text = "ถึงงวด"
        '
        'TxtEndpay
        '
        Me.TxtEndpay.Location = New System.Drawing.Point(328, 184)
        Me.TxtEndpay.Name = "TxtEndpay"
        Me.TxtEndpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtEndpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEndpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtEndpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEndpay.Properties.Mask.EditMask = "n2"
        Me.TxtEndpay.Size = New System.Drawing.Size(142, 20)
        Me.TxtEndpay.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(476, 188)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 559
        Me.Label10.Text = "แบบการคิดค่าปรับ"
        '
        'ComboFinetype
        '
        Me.ComboFinetype.FormattingEnabled = True
        Me.ComboFinetype.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.ComboFinetype.Location = New System.Drawing.Point(575, 184)
        Me.ComboFinetype.Name = "ComboFinetype"
        Me.ComboFinetype.Size = New System.Drawing.Size(67, 21)
        Me.ComboFinetype.TabIndex = 10
        '
        'GridControlCard
        '
        Me.GridControlCard.EmbeddedNavigator.Name = ""
        Me.GridControlCard.Location = New System.Drawing.Point(11, 220)
        Me.GridControlCard.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCard.MainView = Me.GridViewCard
        Me.GridControlCard.Name = "GridControlCard"
        Me.GridControlCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit7})
        Me.GridControlCard.Size = New System.Drawing.Size(821, 269)
        Me.GridControlCard.TabIndex = 11
        Me.GridControlCard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCard, Me.GridView6})
        '
        'GridViewCard
        '
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCard.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCard.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCard.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCard.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCard.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCard.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCard.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Dateline, Me.Totalday, Me.Paymoney, Me.Loan_remain, Me.Interres_remain, Me.Tax_remain, Me.All_remain, Me.Status})
        Me.GridViewCard.GridControl = Me.GridControlCard
        Me.GridViewCard.Name = "GridViewCard"
        Me.GridViewCard.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCard.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCard.OptionsCustomization.AllowFilter = False
        Me.GridViewCard.OptionsCustomization.AllowGroup = False
        Me.GridViewCard.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCard.OptionsView.ShowGroupPanel = False
        Me.GridViewCard.OptionsView.ShowIndicator = False
        Me.GridViewCard.PaintStyleName = "Office2003"
        '
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 41
        '
        'Dateline
        '
        Me.Dateline.Caption = "วันครบกำหนด"
        Me.Dateline.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Dateline.FieldName = "Dateline"
        Me.Dateline.Name = "Dateline"
        Me.Dateline.OptionsColumn.AllowEdit = False
        Me.Dateline.OptionsColumn.AllowFocus = False
        Me.Dateline.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dateline.Visible = True
        Me.Dateline.VisibleIndex = 1
        Me.Dateline.Width = 80
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Totalday
        '
        Me.Totalday.Caption = "จน.วันล่าช้า"
        Me.Totalday.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Totalday.DisplayFormat.FormatString = "n2"
        Me.Totalday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalday.FieldName = "Totalday"
        Me.Totalday.Name = "Totalday"
        Me.Totalday.OptionsColumn.AllowEdit = False
        Me.Totalday.OptionsColumn.AllowFocus = False
        Me.Totalday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totalday.Visible = True
        Me.Totalday.VisibleIndex = 2
        Me.Totalday.Width = 61
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "จน.เงินค่างวด"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.OptionsColumn.AllowEdit = False
        Me.Paymoney.OptionsColumn.AllowFocus = False
        Me.Paymoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 3
        Me.Paymoney.Width = 77
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Loan_remain
        '
        Me.Loan_remain.Caption = "เงินต้นคงค้าง"
        Me.Loan_remain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Loan_remain.DisplayFormat.FormatString = "n2"
        Me.Loan_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_remain.FieldName = "Loan_remain"
        Me.Loan_remain.Name = "Loan_remain"
        Me.Loan_remain.OptionsColumn.AllowEdit = False
        Me.Loan_remain.OptionsColumn.AllowFocus = False
        Me.Loan_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loan_remain.Visible = True
        Me.Loan_remain.VisibleIndex = 4
        Me.Loan_remain.Width = 85
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Interres_remain
        '
        Me.Interres_remain.Caption = "ดอกเบี้ยคงค้าง"
        Me.Interres_remain.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Interres_remain.DisplayFormat.FormatString = "n2"
        Me.Interres_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interres_remain.FieldName = "Interres_remain"
        Me.Interres_remain.Name = "Interres_remain"
        Me.Interres_remain.OptionsColumn.AllowEdit = False
        Me.Interres_remain.OptionsColumn.AllowFocus = False
        Me.Interres_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interres_remain.Visible = True
        Me.Interres_remain.VisibleIndex = 5
        Me.Interres_remain.Width = 81
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Tax_remain
        '
        Me.Tax_remain.Caption = "ภาษีคงค้าง"
        Me.Tax_remain.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Tax_remain.DisplayFormat.FormatString = "n2"
        Me.Tax_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Tax_remain.FieldName = "Tax_remain"
        Me.Tax_remain.Name = "Tax_remain"
        Me.Tax_remain.OptionsColumn.AllowEdit = False
        Me.Tax_remain.OptionsColumn.AllowFocus = False
        Me.Tax_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Tax_remain.Visible = True
        Me.Tax_remain.VisibleIndex = 6
        Me.Tax_remain.Width = 76
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'All_remain
        '
        Me.All_remain.Caption = "คงค้างทั้งสิ้น"
        Me.All_remain.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.All_remain.DisplayFormat.FormatString = "n2"
        Me.All_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.All_remain.FieldName = "All_remain"
        Me.All_remain.Name = "All_remain"
        Me.All_remain.OptionsColumn.AllowEdit = False
        Me.All_remain.OptionsColumn.AllowFocus = False
        Me.All_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.All_remain.Visible = True
        Me.All_remain.VisibleIndex = 7
        Me.All_remain.Width = 89
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RepositoryItemComboBox1
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowEdit = False
        Me.Status.OptionsColumn.AllowFocus = False
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 8
        Me.Status.Width = 52
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Y = ชำระครบ", "N = ชำระยังไม่ครบ"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlCard
        Me.GridView6.Name = "GridView6"
        '
        'LabelRealpay
        '
        Me.LabelRealpay.BackColor = System.Drawing.Color.Black
        Me.LabelRealpay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRealpay.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelRealpay.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRealpay.ForeColor = System.Drawing.Color.Yellow
        Me.LabelRealpay.Location = New System.Drawing.Point(0, 31)
        Me.LabelRealpay.Name = "LabelRealpay"
        Me.LabelRealpay.Size = New System.Drawing.Size(842, 60)
        Me.LabelRealpay.TabIndex = 561
        Me.LabelRealpay.Text = "99,999.99"
        Me.LabelRealpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 498)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(56, 13)
        Me.Label54.TabIndex = 563
        Me.Label54.Text = "รวมค่างวด"
        '
        'TxtTotalpay
        '
        Me.TxtTotalpay.Location = New System.Drawing.Point(91, 495)
        Me.TxtTotalpay.Name = "TxtTotalpay"
        Me.TxtTotalpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.Mask.EditMask = "n2"
        Me.TxtTotalpay.Size = New System.Drawing.Size(124, 20)
        Me.TxtTotalpay.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(230, 498)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 564
        Me.Label7.Text = "รวมค่าปรับ"
        '
        'TxtTotaladjust
        '
        Me.TxtTotaladjust.Location = New System.Drawing.Point(293, 495)
        Me.TxtTotaladjust.Name = "TxtTotaladjust"
        Me.TxtTotaladjust.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaladjust.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaladjust.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaladjust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaladjust.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaladjust.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaladjust.Properties.Mask.EditMask = "n2"
        Me.TxtTotaladjust.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotaladjust.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(664, 498)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 566
        Me.Label11.Text = "ส่วนลด"
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(710, 495)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(124, 20)
        Me.TxtTotalreduce.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 524)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 568
        Me.Label12.Text = "ส่วนลดปิดบัญชี"
        '
        'TxtReduceclose
        '
        Me.TxtReduceclose.Location = New System.Drawing.Point(91, 521)
        Me.TxtReduceclose.Name = "TxtReduceclose"
        Me.TxtReduceclose.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReduceclose.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReduceclose.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.EditFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.Mask.EditMask = "n2"
        Me.TxtReduceclose.Size = New System.Drawing.Size(122, 20)
        Me.TxtReduceclose.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(438, 498)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 570
        Me.Label13.Text = "ค่าติดตาม"
        '
        'TxtTotalservice
        '
        Me.TxtTotalservice.Location = New System.Drawing.Point(523, 495)
        Me.TxtTotalservice.Name = "TxtTotalservice"
        Me.TxtTotalservice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalservice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalservice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalservice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalservice.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalservice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalservice.Properties.Mask.EditMask = "n2"
        Me.TxtTotalservice.Size = New System.Drawing.Size(135, 20)
        Me.TxtTotalservice.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(230, 550)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 572
        Me.Label14.Text = "เงินรับฝาก"
        '
        'TxtTotaldeposit
        '
        Me.TxtTotaldeposit.Location = New System.Drawing.Point(293, 547)
        Me.TxtTotaldeposit.Name = "TxtTotaldeposit"
        Me.TxtTotaldeposit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaldeposit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaldeposit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaldeposit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldeposit.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaldeposit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldeposit.Properties.Mask.EditMask = "n2"
        Me.TxtTotaldeposit.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotaldeposit.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 550)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 574
        Me.Label15.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(91, 547)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotalall.TabIndex = 20
        '
        'CheckBoxClose
        '
        Me.CheckBoxClose.AutoSize = True
        Me.CheckBoxClose.Location = New System.Drawing.Point(648, 187)
        Me.CheckBoxClose.Name = "CheckBoxClose"
        Me.CheckBoxClose.Size = New System.Drawing.Size(63, 17)
        Me.CheckBoxClose.TabIndex = 575
        Me.CheckBoxClose.Text = "ปิดบัญชี"
        Me.CheckBoxClose.UseVisualStyleBackColor = True
        '
        'TxtRealpay
        '
        Me.TxtRealpay.Location = New System.Drawing.Point(524, 547)
        Me.TxtRealpay.Name = "TxtRealpay"
        Me.TxtRealpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRealpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRealpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtRealpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRealpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtRealpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRealpay.Properties.Mask.EditMask = "n2"
        Me.TxtRealpay.Size = New System.Drawing.Size(134, 20)
        Me.TxtRealpay.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(438, 550)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 577
        Me.Label2.Text = "คงเหลือจ่ายจริง"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(664, 524)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 583
        Me.Label16.Text = "ภาษี"
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(710, 521)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Size = New System.Drawing.Size(124, 20)
        Me.TxtTotaltax.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(438, 524)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 582
        Me.Label17.Text = "มูลค่าสินค้า"
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(524, 521)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(134, 20)
        Me.TxtTotaltrade.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(230, 524)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 13)
        Me.Label18.TabIndex = 581
        Me.Label18.Text = "รวมเงิน"
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(293, 521)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotalamount.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(270, 134)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 13)
        Me.Label19.TabIndex = 585
        Me.Label19.Text = "ชนิดภาษี"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(328, 131)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(142, 21)
        Me.ComboTaxtype.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(476, 135)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 586
        Me.Label20.Text = "อัตราภาษี"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(533, 131)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(67, 20)
        Me.TxtTaxrate.TabIndex = 4
        '
        'Frm_arcardcalulate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TxtTaxrate)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboTaxtype)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtTotaltax)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtTotaltrade)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtTotalamount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtRealpay)
        Me.Controls.Add(Me.CheckBoxClose)
        Me.Controls.Add(Me.TxtTotalall)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TxtTotaldeposit)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtTotalservice)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtReduceclose)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtTotalreduce)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtTotaladjust)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.TxtTotalpay)
        Me.Controls.Add(Me.LabelRealpay)
        Me.Controls.Add(Me.GridControlCard)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboFinetype)
        Me.Controls.Add(Me.TxtEndpay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtBeginpay)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnCalmoney)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.ComboArtype)
        Me.Controls.Add(Me.TxtDaypay)
        Me.Controls.Add(Me.TxtArname)
        Me.Controls.Add(Me.TxtArtitle)
        Me.Controls.Add(Me.TxtContractno)
        Me.Controls.Add(Me.TxtIDCard)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arcardcalulate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ชำระเงินค่างวด"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtDaypay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaypay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaladjust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalservice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaldeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRealpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDaypay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtBeginpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtEndpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboFinetype As System.Windows.Forms.ComboBox
    Friend WithEvents GridControlCard As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCard As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Dateline As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Totalday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Loan_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Interres_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Tax_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents All_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelRealpay As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotaladjust As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalreduce As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtReduceclose As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalservice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtTotaldeposit As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalall As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxClose As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRealpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtTotaltax As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtTotaltrade As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalamount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit

End Class
