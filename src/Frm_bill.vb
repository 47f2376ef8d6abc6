' Declares the controls and starting state of a Windows Forms window that mixes standard WinForms
' inputs with a DevExpress grid for pay rows. Fields marked WithEvents let handler methods bind to
' their events through Handles clauses. The constructor builds every control before anything reads
' them, and Dispose frees the designer's component container before the base form cleans up.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Despite its prefix, TxtDays is a DevExpress DateEdit, so its value comes from a date editor,
    ''' not from plain TextBox text.
    ''' </summary>
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsercode As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekUser As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAdjitemPay As System.Windows.Forms.Button
    Friend WithEvents BtnDeletePay As System.Windows.Forms.Button
    Friend WithEvents BtnAddPay As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid control, its views, its columns and its repository editors are separate objects,
    ''' and each only takes effect once it is attached to the others.
    ''' </summary>
    Friend WithEvents GridControlPay As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPay As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Itempay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Payby As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are in-place editor definitions, so a combo, text or calculator editor
    ''' declared here only appears in a cell when a column's ColumnEdit points at it.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Paypart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accnumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accdays As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Paybymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents BtnViewcard As System.Windows.Forms.Button

    ''' <summary>
    ''' All six mCan flags and mChkLoop start True, so any check against them passes until code in
    ''' the class sets them False.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Dim mChkLoop As Boolean = True
    ''' <summary>
    ''' These two flags are strings that start as "N", so comparisons against them must match that
    ''' exact text.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkruntemp As String = "N"

    ''' <summary>
    ''' InitializeComponent creates and wires the designer fields above, so code that uses the
    ''' controls must run after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' components is Nothing when no container was created, so this check avoids a null
            ' reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
