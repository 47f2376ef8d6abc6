' Declares the fields for a loan card form's designer-built controls, and builds and disposes that
' form. The controls are labels, buttons, combo boxes, plain text boxes, DevExpress date and
' calculator editors, grid columns and in-place repository editors. The constructor creates and
' lays out every control through InitializeComponent. Dispose releases the shared component
' container before the base Form cleans up. A set of flags, all starting True, sits beside the
' controls, along with a single-letter status string that starts as "N".
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. WithEvents lets methods
    ''' attach to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnZone As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents BtnPerson As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Despite its name, TxtDays is a DevExpress DateEdit, so it holds a date value rather than a
    ''' day count.
    ''' </summary>
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ComboStgroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each CalcEdit is a numeric editor with a calculator drop-down. Together they hold the
    ''' amount, quantity, price, down, interest rate and loan money figures as typed numbers rather
    ''' than text.
    ''' </summary>
    Friend WithEvents TxtAmount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TxtQuan As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TxtPrice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtDown As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TxtInterestrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtLoanmoney As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ComboInteresttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Repository items are editor templates that grid columns use for in-place editing. They are
    ''' not standalone controls placed on the form.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    ''' <summary>
    ''' Relations, Interest, Loan_pay and Interest_pay are DevExpress grid columns, not form
    ''' controls.
    ''' </summary>
    Friend WithEvents Relations As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAddCard As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents Interest As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loan_pay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interest_pay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit12 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents TxtPersonmoneyname As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonmoneycode As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekPerson As System.Windows.Forms.Button
    Friend WithEvents BtnCalitem As System.Windows.Forms.Button

    ''' <summary>
    ''' These Boolean flags all start as True, and nothing here ever sets them to False.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Dim mChkLoop As Boolean = True
    ''' <summary>
    ''' mChkrundoc is a one-character string flag rather than a Boolean, and it starts as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every control field is Nothing, and
    ''' touching one would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base class is disposed, even if disposing the components
        ' throws an exception.
        Try
            ' When disposing is False, the call comes from a finalizer, and managed objects must
            ' not be touched. The Nothing check covers a form that never created its container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Letting Form finish its own cleanup releases the window handle and any child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
