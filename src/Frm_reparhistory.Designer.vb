<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reparhistory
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reparhistory))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TxtName2 = New System.Windows.Forms.TextBox
        Me.TxtName1 = New System.Windows.Forms.TextBox
        Me.ComboBirthday = New System.Windows.Forms.ComboBox
        Me.ComboArlevelend = New System.Windows.Forms.ComboBox
        Me.ComboArlevelbegin = New System.Windows.Forms.ComboBox
        Me.TxtCodeend = New System.Windows.Forms.TextBox
        Me.BtnSeekEnd = New System.Windows.Forms.Button
        Me.LabelEnd = New System.Windows.Forms.Label
        Me.LabelBegin = New System.Windows.Forms.Label
        Me.TxtCodebegin = New System.Windows.Forms.TextBox
        Me.BtnSeekBegin = New System.Windows.Forms.Button
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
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
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtName2)
        Me.GroupBox1.Controls.Add(Me.TxtName1)
        Me.GroupBox1.Controls.Add(Me.ComboBirthday)
        Me.GroupBox1.Controls.Add(Me.ComboArlevelend)
        Me.GroupBox1.Controls.Add(Me.ComboArlevelbegin)
        Me.GroupBox1.Controls.Add(Me.TxtCodeend)
        Me.GroupBox1.Controls.Add(Me.BtnSeekEnd)
        Me.GroupBox1.Controls.Add(Me.LabelEnd)
        Me.GroupBox1.Controls.Add(Me.LabelBegin)
        Me.GroupBox1.Controls.Add(Me.TxtCodebegin)
        Me.GroupBox1.Controls.Add(Me.BtnSeekBegin)
        Me.GroupBox1.Location = New System.Drawing.Point(424, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 526)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxtName2
        '
        Me.TxtName2.Location = New System.Drawing.Point(172, 54)
        Me.TxtName2.MaxLength = 80
        Me.TxtName2.Name = "TxtName2"
        Me.TxtName2.Size = New System.Drawing.Size(144, 20)
        Me.TxtName2.TabIndex = 517
        '
        'TxtName1
        '
        Me.TxtName1.Location = New System.Drawing.Point(172, 29)
        Me.TxtName1.MaxLength = 80
        Me.TxtName1.Name = "TxtName1"
        Me.TxtName1.Size = New System.Drawing.Size(144, 20)
        Me.TxtName1.TabIndex = 516
        '
        'ComboBirthday
        '
        Me.ComboBirthday.FormattingEnabled = True
        Me.ComboBirthday.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboBirthday.Location = New System.Drawing.Point(172, 29)
        Me.ComboBirthday.Name = "ComboBirthday"
        Me.ComboBirthday.Size = New System.Drawing.Size(144, 21)
        Me.ComboBirthday.TabIndex = 515
        '
        'ComboArlevelend
        '
        Me.ComboArlevelend.FormattingEnabled = True
        Me.ComboArlevelend.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboArlevelend.Location = New System.Drawing.Point(172, 54)
        Me.ComboArlevelend.Name = "ComboArlevelend"
        Me.ComboArlevelend.Size = New System.Drawing.Size(144, 21)
        Me.ComboArlevelend.TabIndex = 514
        '
        'ComboArlevelbegin
        '
        Me.ComboArlevelbegin.FormattingEnabled = True
        Me.ComboArlevelbegin.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboArlevelbegin.Location = New System.Drawing.Point(172, 29)
        Me.ComboArlevelbegin.Name = "ComboArlevelbegin"
        Me.ComboArlevelbegin.Size = New System.Drawing.Size(144, 21)
        Me.ComboArlevelbegin.TabIndex = 513
        '
        'TxtCodeend
        '
        Me.TxtCodeend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend.Location = New System.Drawing.Point(172, 54)
        Me.TxtCodeend.MaxLength = 15
        Me.TxtCodeend.Name = "TxtCodeend"
        Me.TxtCodeend.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend.TabIndex = 511
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(320, 53)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 512
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = True
        Me.LabelEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelEnd.Location = New System.Drawing.Point(65, 58)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(38, 13)
        Me.LabelEnd.TabIndex = 510
        Me.LabelEnd.Text = "ถึงรหัส"
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = True
        Me.LabelBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelBegin.Location = New System.Drawing.Point(65, 33)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(53, 13)
        Me.LabelBegin.TabIndex = 384
        Me.LabelBegin.Text = "ตั้งแต่รหัส"
        '
        'TxtCodebegin
        '
        Me.TxtCodebegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin.Location = New System.Drawing.Point(172, 29)
        Me.TxtCodebegin.MaxLength = 15
        Me.TxtCodebegin.Name = "TxtCodebegin"
        Me.TxtCodebegin.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin.TabIndex = 1
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(320, 28)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 142
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 525)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 385
        Me.PictureBoxBg.TabStop = False
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(9, 37)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(407, 526)
        Me.GroupBox.TabIndex = 386
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 97)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(271, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปรายชื่อผู้เช่าซื้อและผู้ค้ำประกันตามวันเกิด"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 74)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(263, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปรายชื่อผู้เช่าซื้อและผู้ค้ำประกันตามระดับ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(251, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปรายชื่อผู้เช่าซื้อและผู้ค้ำประกันตามชื่อ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(257, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปรายชื่อผู้เช่าซื้อและผู้ค้ำประกันตามรหัส"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Frm_reparhistory
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reparhistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานประวัติผู้เช่าซื้อและผู้ค้ำประกัน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSeekBegin As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin As System.Windows.Forms.TextBox
    Friend WithEvents LabelBegin As System.Windows.Forms.Label
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekEnd As System.Windows.Forms.Button
    Friend WithEvents ComboArlevelend As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArlevelbegin As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBirthday As System.Windows.Forms.ComboBox
    Friend WithEvents TxtName2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtName1 As System.Windows.Forms.TextBox
End Class
