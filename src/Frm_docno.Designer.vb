<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_docno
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_docno))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtServicedocref = New System.Windows.Forms.TextBox
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.TxtServicedocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtRefNodocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtRefNodocref = New System.Windows.Forms.TextBox
        Me.TxtAppointdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtAppointdocref = New System.Windows.Forms.TextBox
        Me.TxtBilltempdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtBilltempdocref = New System.Windows.Forms.TextBox
        Me.TxtDepositdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtDepositdocref = New System.Windows.Forms.TextBox
        Me.TxtBillrecvdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtBillrecvdocref = New System.Windows.Forms.TextBox
        Me.TxtBilltaxdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtBilltaxdocref = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtArcarddocref = New System.Windows.Forms.TextBox
        Me.TxtArcarddocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtLoancarddocref = New System.Windows.Forms.TextBox
        Me.TxtLoancarddocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtServicedocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRefNodocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAppointdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBilltempdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDepositdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBillrecvdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBilltaxdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArcarddocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoancarddocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "เลขที่บันทึกการติดตาม"
        '
        'TxtServicedocref
        '
        Me.TxtServicedocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtServicedocref.Location = New System.Drawing.Point(189, 122)
        Me.TxtServicedocref.MaxLength = 20
        Me.TxtServicedocref.Name = "TxtServicedocref"
        Me.TxtServicedocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtServicedocref.TabIndex = 8
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'TxtServicedocrun
        '
        Me.TxtServicedocrun.Location = New System.Drawing.Point(346, 122)
        Me.TxtServicedocrun.Name = "TxtServicedocrun"
        Me.TxtServicedocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicedocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicedocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicedocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicedocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicedocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtServicedocrun.TabIndex = 9
        '
        'TxtRefNodocrun
        '
        Me.TxtRefNodocrun.Location = New System.Drawing.Point(346, 19)
        Me.TxtRefNodocrun.Name = "TxtRefNodocrun"
        Me.TxtRefNodocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRefNodocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRefNodocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRefNodocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRefNodocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRefNodocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtRefNodocrun.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "เลขที่การออกเอกสาร"
        '
        'TxtRefNodocref
        '
        Me.TxtRefNodocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefNodocref.Location = New System.Drawing.Point(189, 19)
        Me.TxtRefNodocref.MaxLength = 20
        Me.TxtRefNodocref.Name = "TxtRefNodocref"
        Me.TxtRefNodocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtRefNodocref.TabIndex = 0
        '
        'TxtAppointdocrun
        '
        Me.TxtAppointdocrun.Location = New System.Drawing.Point(346, 148)
        Me.TxtAppointdocrun.Name = "TxtAppointdocrun"
        Me.TxtAppointdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAppointdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAppointdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAppointdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtAppointdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAppointdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtAppointdocrun.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "เลขที่บันทึกการนัดหมาย"
        '
        'TxtAppointdocref
        '
        Me.TxtAppointdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAppointdocref.Location = New System.Drawing.Point(189, 148)
        Me.TxtAppointdocref.MaxLength = 20
        Me.TxtAppointdocref.Name = "TxtAppointdocref"
        Me.TxtAppointdocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtAppointdocref.TabIndex = 10
        '
        'TxtBilltempdocrun
        '
        Me.TxtBilltempdocrun.Location = New System.Drawing.Point(346, 44)
        Me.TxtBilltempdocrun.Name = "TxtBilltempdocrun"
        Me.TxtBilltempdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBilltempdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBilltempdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBilltempdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtBilltempdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBilltempdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtBilltempdocrun.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "เลขที่ใบเสร็จรับเงินชั่วคราว"
        '
        'TxtBilltempdocref
        '
        Me.TxtBilltempdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBilltempdocref.Location = New System.Drawing.Point(189, 44)
        Me.TxtBilltempdocref.MaxLength = 20
        Me.TxtBilltempdocref.Name = "TxtBilltempdocref"
        Me.TxtBilltempdocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtBilltempdocref.TabIndex = 2
        '
        'TxtDepositdocrun
        '
        Me.TxtDepositdocrun.Location = New System.Drawing.Point(346, 174)
        Me.TxtDepositdocrun.Name = "TxtDepositdocrun"
        Me.TxtDepositdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDepositdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDepositdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDepositdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtDepositdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDepositdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtDepositdocrun.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "เลขที่บันทึกใบรับฝาก"
        '
        'TxtDepositdocref
        '
        Me.TxtDepositdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDepositdocref.Location = New System.Drawing.Point(189, 174)
        Me.TxtDepositdocref.MaxLength = 20
        Me.TxtDepositdocref.Name = "TxtDepositdocref"
        Me.TxtDepositdocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtDepositdocref.TabIndex = 12
        '
        'TxtBillrecvdocrun
        '
        Me.TxtBillrecvdocrun.Location = New System.Drawing.Point(346, 70)
        Me.TxtBillrecvdocrun.Name = "TxtBillrecvdocrun"
        Me.TxtBillrecvdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBillrecvdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBillrecvdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBillrecvdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtBillrecvdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBillrecvdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtBillrecvdocrun.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "เลขที่ใบเสร็จรับเงิน"
        '
        'TxtBillrecvdocref
        '
        Me.TxtBillrecvdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBillrecvdocref.Location = New System.Drawing.Point(189, 70)
        Me.TxtBillrecvdocref.MaxLength = 20
        Me.TxtBillrecvdocref.Name = "TxtBillrecvdocref"
        Me.TxtBillrecvdocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtBillrecvdocref.TabIndex = 4
        '
        'TxtBilltaxdocrun
        '
        Me.TxtBilltaxdocrun.Location = New System.Drawing.Point(346, 96)
        Me.TxtBilltaxdocrun.Name = "TxtBilltaxdocrun"
        Me.TxtBilltaxdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBilltaxdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBilltaxdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBilltaxdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtBilltaxdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBilltaxdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtBilltaxdocrun.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "เลขที่ใบกำกับภาษี"
        '
        'TxtBilltaxdocref
        '
        Me.TxtBilltaxdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBilltaxdocref.Location = New System.Drawing.Point(189, 96)
        Me.TxtBilltaxdocref.MaxLength = 20
        Me.TxtBilltaxdocref.Name = "TxtBilltaxdocref"
        Me.TxtBilltaxdocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtBilltaxdocref.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtLoancarddocrun)
        Me.GroupBox1.Controls.Add(Me.TxtLoancarddocref)
        Me.GroupBox1.Controls.Add(Me.TxtArcarddocrun)
        Me.GroupBox1.Controls.Add(Me.TxtArcarddocref)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtServicedocrun)
        Me.GroupBox1.Controls.Add(Me.TxtServicedocref)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtRefNodocref)
        Me.GroupBox1.Controls.Add(Me.TxtRefNodocrun)
        Me.GroupBox1.Controls.Add(Me.TxtDepositdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtDepositdocref)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtBilltempdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtBilltempdocref)
        Me.GroupBox1.Controls.Add(Me.TxtBillrecvdocrun)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtBillrecvdocref)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TxtAppointdocref)
        Me.GroupBox1.Controls.Add(Me.TxtAppointdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtBilltaxdocrun)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TxtBilltaxdocref)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(818, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 526)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 387
        Me.PictureBoxBg.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "เลขที่การ์ดลูกหนี้เช่าซื้อ"
        '
        'TxtArcarddocref
        '
        Me.TxtArcarddocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcarddocref.Location = New System.Drawing.Point(189, 200)
        Me.TxtArcarddocref.MaxLength = 20
        Me.TxtArcarddocref.Name = "TxtArcarddocref"
        Me.TxtArcarddocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtArcarddocref.TabIndex = 89
        '
        'TxtArcarddocrun
        '
        Me.TxtArcarddocrun.Location = New System.Drawing.Point(346, 200)
        Me.TxtArcarddocrun.Name = "TxtArcarddocrun"
        Me.TxtArcarddocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArcarddocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArcarddocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcarddocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtArcarddocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcarddocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtArcarddocrun.TabIndex = 90
        '
        'TxtLoancarddocref
        '
        Me.TxtLoancarddocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLoancarddocref.Location = New System.Drawing.Point(189, 226)
        Me.TxtLoancarddocref.MaxLength = 20
        Me.TxtLoancarddocref.Name = "TxtLoancarddocref"
        Me.TxtLoancarddocref.Size = New System.Drawing.Size(151, 20)
        Me.TxtLoancarddocref.TabIndex = 91
        '
        'TxtLoancarddocrun
        '
        Me.TxtLoancarddocrun.Location = New System.Drawing.Point(346, 226)
        Me.TxtLoancarddocrun.Name = "TxtLoancarddocrun"
        Me.TxtLoancarddocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoancarddocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoancarddocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoancarddocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoancarddocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoancarddocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtLoancarddocrun.TabIndex = 92
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "เลขที่การ์ดลูกหนี้เงินกู้"
        '
        'Frm_docno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_docno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเลขที่เอกสาร"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtServicedocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRefNodocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAppointdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBilltempdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDepositdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBillrecvdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBilltaxdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArcarddocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoancarddocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtServicedocref As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TxtServicedocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtRefNodocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNodocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtAppointdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAppointdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtBilltempdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltempdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtDepositdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtDepositdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtBillrecvdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtBillrecvdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtBilltaxdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltaxdocref As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtLoancarddocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtLoancarddocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtArcarddocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtArcarddocref As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
