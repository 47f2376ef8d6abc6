' Declares the Windows Forms designer half of a form for entering a vehicle's registration, prices
' and costs, a picture path and picture box, accessory grid columns, and two sets of personal
' details: owner and giver. The form holds permission flags and a helper flag, all starting True.
' The constructor runs InitializeComponent. Dispose releases the component container before the
' base form's own disposal. The Friend WithEvents control fields let other code in the class reach
' each control by name and handle its events with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All six permission flags start True, so every action stays allowed until other code sets a
    ''' flag to False.
    ''' </summary>
    Dim mCanopen As Boolean = True 'กำหนดสิทธิ์การเรียกหน้าคันนี้
    Dim mCanadd As Boolean = True 'กำหนดสิทธิ์การเพิ่ม
    Dim mCanedit As Boolean = True 'กำหนดสิทธิ์การแก้ไข
    Dim mCandelete As Boolean = True 'กำหนดสิทธิ์การลบ
    Dim mCanprint As Boolean = True 'กำหนดสิทธิ์การพิมพ์
    Dim mCandesign As Boolean = True 'กำหนดสิทธิ์การออกแบบ
    Dim mChkLoop As Boolean = True 'ตัวช่วยในการปรับปรุงข้อมูล

    ''' <summary>
    ''' Keep InitializeComponent as the first statement, so any setup added after it runs once that
    ''' call has returned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' The container is only disposed on an explicit Dispose call. When disposing is False
            ' the call comes from finalization, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress DateEdit rather than a TextBox, so this field holds a date value instead of
    ''' free text.
    ''' </summary>
    Friend WithEvents TxtCar_gegis As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtCar_province As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCar_regno As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtBroker, TxtOther_cost, TxtTotalprice and TxtTotalcost are all DevExpress CalcEdit
    ''' editors, which take numbers, including through a drop-down calculator.
    ''' </summary>
    Friend WithEvents TxtBroker As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtOther_cost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalprice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalcost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenCar_pictpath As System.Windows.Forms.Button
    Friend WithEvents TxtCar_pictpath As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents InstallMap As System.Windows.Forms.PictureBox
    Friend WithEvents Accsdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AccsSN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accscount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accsquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TxtPersonocc As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekPersonocc As System.Windows.Forms.Button
    Friend WithEvents TxtPersonoccname As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtOwnname As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtOwntitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtOwnaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtOwnaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtOwntel As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtOwnidcard As System.Windows.Forms.TextBox
    Friend WithEvents TxtGivename As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtGivetitle As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtGiveidcard As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TxtGivetel As System.Windows.Forms.TextBox
    Friend WithEvents TxtGiveaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGiveaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' Repository items are shared by every grid cell that uses them, so one handler for this
    ''' button editor serves all of those cells.
    ''' </summary>
    Friend WithEvents RepositoryItemAccscode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    ''' <summary>
    ''' Day and month are chosen in separate combo boxes, so code that reads them must combine the
    ''' two choices itself.
    ''' </summary>
    Friend WithEvents ComboCar_expday As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCar_expmonth As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCar_insureday As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCar_insuremonth As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Masked boxes add the mask's literal characters to their text, so what Text returns depends
    ''' on the TextMaskFormat setting.
    ''' </summary>
    Friend WithEvents TxtGiveidcardexp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtOwnicardexp As System.Windows.Forms.MaskedTextBox
End Class
