<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_arhistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arhistory))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnOpenMappath = New System.Windows.Forms.Button
        Me.TxtMappath = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.InstallMap = New System.Windows.Forms.PictureBox
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnCopy2 = New System.Windows.Forms.Button
        Me.BtnCopy1 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtArmail = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtSMS = New System.Windows.Forms.TextBox
        Me.ComboArlevel = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboArhome = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtArfax_office = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtArtel_office = New System.Windows.Forms.TextBox
        Me.TxtAraddr2_office = New System.Windows.Forms.TextBox
        Me.TxtAraddr1_office = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtAraddr2_raw = New System.Windows.Forms.TextBox
        Me.TxtAraddr1_raw = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtArfax = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtArtel = New System.Windows.Forms.TextBox
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtArsalary = New DevExpress.XtraEditors.CalcEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtAroccupation = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtArchild = New DevExpress.XtraEditors.CalcEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtArmarriename = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtArnickname = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtArmarrietitle = New System.Windows.Forms.TextBox
        Me.TxtArage = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtArbirthday = New DevExpress.XtraEditors.DateEdit
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtCardexp = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCarddes = New System.Windows.Forms.TextBox
        Me.BtnOpenPhotopath = New System.Windows.Forms.Button
        Me.TxtPhotopath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Picture = New System.Windows.Forms.PictureBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.TxtCardtype = New System.Windows.Forms.TextBox
        Me.ComboArmarriestatus = New System.Windows.Forms.ComboBox
        Me.BtnSeekCardtype = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSeekIDCard = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.InstallMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtArsalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArchild.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArbirthday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArbirthday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCardexp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCardexp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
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
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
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
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.Name = "GridView3"
        '
        'GridView4
        '
        Me.GridView4.Name = "GridView4"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BtnOpenMappath)
        Me.TabPage2.Controls.Add(Me.TxtMappath)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.InstallMap)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(826, 509)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "   ที่เก็บแฟ้มรูปแผนที่  "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnOpenMappath
        '
        Me.BtnOpenMappath.Image = CType(resources.GetObject("BtnOpenMappath.Image"), System.Drawing.Image)
        Me.BtnOpenMappath.Location = New System.Drawing.Point(795, 481)
        Me.BtnOpenMappath.Name = "BtnOpenMappath"
        Me.BtnOpenMappath.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenMappath.TabIndex = 153
        Me.BtnOpenMappath.TabStop = False
        Me.BtnOpenMappath.UseVisualStyleBackColor = True
        '
        'TxtMappath
        '
        Me.TxtMappath.Location = New System.Drawing.Point(72, 481)
        Me.TxtMappath.MaxLength = 100
        Me.TxtMappath.Name = "TxtMappath"
        Me.TxtMappath.Size = New System.Drawing.Size(717, 20)
        Me.TxtMappath.TabIndex = 152
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(4, 484)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 13)
        Me.Label32.TabIndex = 151
        Me.Label32.Text = "แฟ้มแผนที่"
        '
        'InstallMap
        '
        Me.InstallMap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InstallMap.Location = New System.Drawing.Point(4, 4)
        Me.InstallMap.Name = "InstallMap"
        Me.InstallMap.Size = New System.Drawing.Size(818, 468)
        Me.InstallMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.InstallMap.TabIndex = 150
        Me.InstallMap.TabStop = False
        '
        'GridView5
        '
        Me.GridView5.Name = "GridView5"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnCopy2)
        Me.TabPage1.Controls.Add(Me.BtnCopy1)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TxtSMS)
        Me.TabPage1.Controls.Add(Me.ComboArlevel)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.ComboArhome)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TxtArfax_office)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TxtArtel_office)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_office)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_office)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_raw)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_raw)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtArsalary)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtAroccupation)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TxtArchild)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtArmarriename)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtArnickname)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtArmarrietitle)
        Me.TabPage1.Controls.Add(Me.TxtArage)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtArbirthday)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.TxtCardexp)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCarddes)
        Me.TabPage1.Controls.Add(Me.BtnOpenPhotopath)
        Me.TabPage1.Controls.Add(Me.TxtPhotopath)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Picture)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtCardtype)
        Me.TabPage1.Controls.Add(Me.ComboArmarriestatus)
        Me.TabPage1.Controls.Add(Me.BtnSeekCardtype)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekIDCard)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(826, 509)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnCopy2
        '
        Me.BtnCopy2.Image = CType(resources.GetObject("BtnCopy2.Image"), System.Drawing.Image)
        Me.BtnCopy2.Location = New System.Drawing.Point(793, 334)
        Me.BtnCopy2.Name = "BtnCopy2"
        Me.BtnCopy2.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy2.TabIndex = 530
        Me.BtnCopy2.TabStop = False
        Me.BtnCopy2.UseVisualStyleBackColor = True
        '
        'BtnCopy1
        '
        Me.BtnCopy1.Image = CType(resources.GetObject("BtnCopy1.Image"), System.Drawing.Image)
        Me.BtnCopy1.Location = New System.Drawing.Point(793, 306)
        Me.BtnCopy1.Name = "BtnCopy1"
        Me.BtnCopy1.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy1.TabIndex = 529
        Me.BtnCopy1.TabStop = False
        Me.BtnCopy1.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 284)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(36, 13)
        Me.Label25.TabIndex = 528
        Me.Label25.Text = "E-Mail"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(115, 280)
        Me.TxtArmail.MaxLength = 80
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(293, 20)
        Me.TxtArmail.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(358, 392)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 526
        Me.Label24.Text = "เบอร์โทรสำหรับส่ง SMS"
        '
        'TxtSMS
        '
        Me.TxtSMS.Location = New System.Drawing.Point(481, 388)
        Me.TxtSMS.MaxLength = 30
        Me.TxtSMS.Name = "TxtSMS"
        Me.TxtSMS.Size = New System.Drawing.Size(339, 20)
        Me.TxtSMS.TabIndex = 27
        '
        'ComboArlevel
        '
        Me.ComboArlevel.FormattingEnabled = True
        Me.ComboArlevel.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboArlevel.Location = New System.Drawing.Point(115, 416)
        Me.ComboArlevel.Name = "ComboArlevel"
        Me.ComboArlevel.Size = New System.Drawing.Size(237, 21)
        Me.ComboArlevel.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 420)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 13)
        Me.Label23.TabIndex = 524
        Me.Label23.Text = "ระดับลูกค้า"
        '
        'ComboArhome
        '
        Me.ComboArhome.FormattingEnabled = True
        Me.ComboArhome.Items.AddRange(New Object() {"1 = บ้านตัวเอง", "2 = เช่า", "3 = อาศัย", "4 = อื่นๆ"})
        Me.ComboArhome.Location = New System.Drawing.Point(115, 388)
        Me.ComboArhome.Name = "ComboArhome"
        Me.ComboArhome.Size = New System.Drawing.Size(237, 21)
        Me.ComboArhome.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 392)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 13)
        Me.Label22.TabIndex = 522
        Me.Label22.Text = "ลักษณะที่อยู่"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(377, 364)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 13)
        Me.Label20.TabIndex = 520
        Me.Label20.Text = "เบอร์แฟกซ์ที่ทำงาน"
        '
        'TxtArfax_office
        '
        Me.TxtArfax_office.Location = New System.Drawing.Point(481, 361)
        Me.TxtArfax_office.MaxLength = 50
        Me.TxtArfax_office.Name = "TxtArfax_office"
        Me.TxtArfax_office.Size = New System.Drawing.Size(339, 20)
        Me.TxtArfax_office.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 365)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 13)
        Me.Label21.TabIndex = 518
        Me.Label21.Text = "เบอร์โทรศัพท์ที่ทำงาน"
        '
        'TxtArtel_office
        '
        Me.TxtArtel_office.Location = New System.Drawing.Point(115, 361)
        Me.TxtArtel_office.MaxLength = 50
        Me.TxtArtel_office.Name = "TxtArtel_office"
        Me.TxtArtel_office.Size = New System.Drawing.Size(237, 20)
        Me.TxtArtel_office.TabIndex = 24
        '
        'TxtAraddr2_office
        '
        Me.TxtAraddr2_office.Location = New System.Drawing.Point(481, 334)
        Me.TxtAraddr2_office.MaxLength = 100
        Me.TxtAraddr2_office.Name = "TxtAraddr2_office"
        Me.TxtAraddr2_office.Size = New System.Drawing.Size(306, 20)
        Me.TxtAraddr2_office.TabIndex = 23
        '
        'TxtAraddr1_office
        '
        Me.TxtAraddr1_office.Location = New System.Drawing.Point(115, 334)
        Me.TxtAraddr1_office.MaxLength = 100
        Me.TxtAraddr1_office.Name = "TxtAraddr1_office"
        Me.TxtAraddr1_office.Size = New System.Drawing.Size(360, 20)
        Me.TxtAraddr1_office.TabIndex = 22
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 338)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 514
        Me.Label19.Text = "ที่อยู่ที่ทำงาน"
        '
        'TxtAraddr2_raw
        '
        Me.TxtAraddr2_raw.Location = New System.Drawing.Point(481, 307)
        Me.TxtAraddr2_raw.MaxLength = 100
        Me.TxtAraddr2_raw.Name = "TxtAraddr2_raw"
        Me.TxtAraddr2_raw.Size = New System.Drawing.Size(306, 20)
        Me.TxtAraddr2_raw.TabIndex = 21
        '
        'TxtAraddr1_raw
        '
        Me.TxtAraddr1_raw.Location = New System.Drawing.Point(115, 307)
        Me.TxtAraddr1_raw.MaxLength = 100
        Me.TxtAraddr1_raw.Name = "TxtAraddr1_raw"
        Me.TxtAraddr1_raw.Size = New System.Drawing.Size(360, 20)
        Me.TxtAraddr1_raw.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 311)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 511
        Me.Label18.Text = "ที่อยู่ตามบัตร"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(414, 257)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 510
        Me.Label17.Text = "เบอร์แฟกซ์"
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(481, 253)
        Me.TxtArfax.MaxLength = 50
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(339, 20)
        Me.TxtArfax.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 508
        Me.Label16.Text = "เบอร์โทรศัพท์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(115, 253)
        Me.TxtArtel.MaxLength = 50
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(293, 20)
        Me.TxtArtel.TabIndex = 17
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(481, 226)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(339, 20)
        Me.TxtAraddr2.TabIndex = 16
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(115, 226)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(360, 20)
        Me.TxtAraddr1.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 230)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 13)
        Me.Label15.TabIndex = 504
        Me.Label15.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtArsalary
        '
        Me.TxtArsalary.Location = New System.Drawing.Point(115, 199)
        Me.TxtArsalary.Name = "TxtArsalary"
        Me.TxtArsalary.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArsalary.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArsalary.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArsalary.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArsalary.Properties.EditFormat.FormatString = "n2"
        Me.TxtArsalary.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArsalary.Properties.NullText = "0.00"
        Me.TxtArsalary.Size = New System.Drawing.Size(180, 20)
        Me.TxtArsalary.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 203)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 503
        Me.Label14.Text = "รายได้ต่อเดือน"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAroccupation
        '
        Me.TxtAroccupation.Location = New System.Drawing.Point(437, 172)
        Me.TxtAroccupation.MaxLength = 80
        Me.TxtAroccupation.Name = "TxtAroccupation"
        Me.TxtAroccupation.Size = New System.Drawing.Size(184, 20)
        Me.TxtAroccupation.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(336, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 500
        Me.Label13.Text = "อาชีพ"
        '
        'TxtArchild
        '
        Me.TxtArchild.Location = New System.Drawing.Point(115, 172)
        Me.TxtArchild.Name = "TxtArchild"
        Me.TxtArchild.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArchild.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArchild.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArchild.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArchild.Properties.EditFormat.FormatString = "n2"
        Me.TxtArchild.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArchild.Properties.NullText = "0.00"
        Me.TxtArchild.Size = New System.Drawing.Size(180, 20)
        Me.TxtArchild.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 13)
        Me.Label12.TabIndex = 499
        Me.Label12.Text = "จำนวนบุตร"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArmarriename
        '
        Me.TxtArmarriename.Location = New System.Drawing.Point(437, 145)
        Me.TxtArmarriename.MaxLength = 80
        Me.TxtArmarriename.Name = "TxtArmarriename"
        Me.TxtArmarriename.Size = New System.Drawing.Size(184, 20)
        Me.TxtArmarriename.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 496
        Me.Label11.Text = "ชื่อเล่น"
        '
        'TxtArnickname
        '
        Me.TxtArnickname.Location = New System.Drawing.Point(115, 91)
        Me.TxtArnickname.MaxLength = 50
        Me.TxtArnickname.Name = "TxtArnickname"
        Me.TxtArnickname.Size = New System.Drawing.Size(180, 20)
        Me.TxtArnickname.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(336, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 494
        Me.Label8.Text = "ชื่อคู่สมรส"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 492
        Me.Label7.Text = "คำนำหน้าชื่อคู่สมรส"
        '
        'TxtArmarrietitle
        '
        Me.TxtArmarrietitle.Location = New System.Drawing.Point(115, 145)
        Me.TxtArmarrietitle.MaxLength = 30
        Me.TxtArmarrietitle.Name = "TxtArmarrietitle"
        Me.TxtArmarrietitle.Size = New System.Drawing.Size(180, 20)
        Me.TxtArmarrietitle.TabIndex = 10
        '
        'TxtArage
        '
        Me.TxtArage.Location = New System.Drawing.Point(115, 118)
        Me.TxtArage.Name = "TxtArage"
        Me.TxtArage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArage.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArage.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.EditFormat.FormatString = "n2"
        Me.TxtArage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.NullText = "0.00"
        Me.TxtArage.Size = New System.Drawing.Size(180, 20)
        Me.TxtArage.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 490
        Me.Label6.Text = "อายุ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(336, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 488
        Me.Label4.Text = "วันเกิด"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArbirthday
        '
        Me.TxtArbirthday.EditValue = New Date(2007, 9, 6, 0, 0, 0, 0)
        Me.TxtArbirthday.Location = New System.Drawing.Point(437, 91)
        Me.TxtArbirthday.Name = "TxtArbirthday"
        Me.TxtArbirthday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArbirthday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArbirthday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtArbirthday.Size = New System.Drawing.Size(184, 20)
        Me.TxtArbirthday.TabIndex = 7
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(336, 41)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(95, 13)
        Me.Label33.TabIndex = 486
        Me.Label33.Text = "วันหมดอายุ"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCardexp
        '
        Me.TxtCardexp.EditValue = New Date(2007, 9, 6, 0, 0, 0, 0)
        Me.TxtCardexp.Location = New System.Drawing.Point(437, 37)
        Me.TxtCardexp.Name = "TxtCardexp"
        Me.TxtCardexp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCardexp.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCardexp.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCardexp.Size = New System.Drawing.Size(184, 20)
        Me.TxtCardexp.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 484
        Me.Label3.Text = "บัตร"
        '
        'TxtCarddes
        '
        Me.TxtCarddes.Location = New System.Drawing.Point(115, 37)
        Me.TxtCarddes.MaxLength = 80
        Me.TxtCarddes.Name = "TxtCarddes"
        Me.TxtCarddes.Size = New System.Drawing.Size(180, 20)
        Me.TxtCarddes.TabIndex = 2
        '
        'BtnOpenPhotopath
        '
        Me.BtnOpenPhotopath.Image = CType(resources.GetObject("BtnOpenPhotopath.Image"), System.Drawing.Image)
        Me.BtnOpenPhotopath.Location = New System.Drawing.Point(793, 443)
        Me.BtnOpenPhotopath.Name = "BtnOpenPhotopath"
        Me.BtnOpenPhotopath.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenPhotopath.TabIndex = 482
        Me.BtnOpenPhotopath.TabStop = False
        Me.BtnOpenPhotopath.UseVisualStyleBackColor = True
        '
        'TxtPhotopath
        '
        Me.TxtPhotopath.AcceptsReturn = True
        Me.TxtPhotopath.Location = New System.Drawing.Point(115, 444)
        Me.TxtPhotopath.MaxLength = 100
        Me.TxtPhotopath.Name = "TxtPhotopath"
        Me.TxtPhotopath.Size = New System.Drawing.Size(672, 20)
        Me.TxtPhotopath.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 448)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 481
        Me.Label2.Text = "แฟ้มรูปภาพ"
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(627, 10)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(193, 209)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 479
        Me.Picture.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 478
        Me.Label31.Text = "คำนำหน้าชื่อ"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(437, 64)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(184, 20)
        Me.TxtArname.TabIndex = 5
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(115, 64)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(180, 20)
        Me.TxtArtitle.TabIndex = 4
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(115, 10)
        Me.TxtIDCard.MaxLength = 20
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(147, 20)
        Me.TxtIDCard.TabIndex = 0
        '
        'TxtCardtype
        '
        Me.TxtCardtype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCardtype.Location = New System.Drawing.Point(437, 10)
        Me.TxtCardtype.MaxLength = 15
        Me.TxtCardtype.Name = "TxtCardtype"
        Me.TxtCardtype.Size = New System.Drawing.Size(153, 20)
        Me.TxtCardtype.TabIndex = 1
        '
        'ComboArmarriestatus
        '
        Me.ComboArmarriestatus.FormattingEnabled = True
        Me.ComboArmarriestatus.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หย่า"})
        Me.ComboArmarriestatus.Location = New System.Drawing.Point(437, 118)
        Me.ComboArmarriestatus.Name = "ComboArmarriestatus"
        Me.ComboArmarriestatus.Size = New System.Drawing.Size(184, 21)
        Me.ComboArmarriestatus.TabIndex = 9
        '
        'BtnSeekCardtype
        '
        Me.BtnSeekCardtype.Image = CType(resources.GetObject("BtnSeekCardtype.Image"), System.Drawing.Image)
        Me.BtnSeekCardtype.Location = New System.Drawing.Point(596, 7)
        Me.BtnSeekCardtype.Name = "BtnSeekCardtype"
        Me.BtnSeekCardtype.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCardtype.TabIndex = 442
        Me.BtnSeekCardtype.TabStop = False
        Me.BtnSeekCardtype.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(336, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "สถานภาพ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(336, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 435
        Me.Label9.Text = "ชื่อ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "เลขที่บัตร"
        '
        'BtnSeekIDCard
        '
        Me.BtnSeekIDCard.Image = CType(resources.GetObject("BtnSeekIDCard.Image"), System.Drawing.Image)
        Me.BtnSeekIDCard.Location = New System.Drawing.Point(268, 7)
        Me.BtnSeekIDCard.Name = "BtnSeekIDCard"
        Me.BtnSeekIDCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekIDCard.TabIndex = 401
        Me.BtnSeekIDCard.TabStop = False
        Me.BtnSeekIDCard.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(336, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รหัสประเภทบัตร"
        '
        'GridView6
        '
        Me.GridView6.Name = "GridView6"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 535)
        Me.TabControl1.TabIndex = 0
        '
        'Frm_arhistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arhistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.InstallMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtArsalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArchild.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArbirthday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArbirthday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCardexp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCardexp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents ComboArmarriestatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSeekCardtype As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekIDCard As System.Windows.Forms.Button
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents InstallMap As System.Windows.Forms.PictureBox
    Friend WithEvents BtnOpenMappath As System.Windows.Forms.Button
    Friend WithEvents TxtMappath As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtCardexp As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCarddes As System.Windows.Forms.TextBox
    Friend WithEvents BtnOpenPhotopath As System.Windows.Forms.Button
    Friend WithEvents TxtPhotopath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtArbirthday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtArmarrietitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtArage As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtArchild As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtArmarriename As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtArnickname As System.Windows.Forms.TextBox
    Friend WithEvents TxtAroccupation As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtArsalary As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtAraddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtArfax As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtArtel As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtSMS As System.Windows.Forms.TextBox
    Friend WithEvents ComboArlevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboArhome As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtArfax_office As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtArtel_office As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr2_office As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr1_office As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtAraddr2_raw As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr1_raw As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtArmail As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopy2 As System.Windows.Forms.Button
    Friend WithEvents BtnCopy1 As System.Windows.Forms.Button
    Friend WithEvents TxtCardtype As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
