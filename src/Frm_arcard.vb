' Designer half of a Windows Forms window: the constructor builds the controls, and Dispose
' releases the designer's component container before handing off to the base Form. Fields declare
' the grid repository editors, buttons, labels, calc and date editors, and a toolbar button,
' together with a set of Boolean fields starting True and a string field starting "N".
Imports System.Security.Cryptography
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Design
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dialogs
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Strings

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents fields are declared without New and hold Nothing until assigned, so
    ''' InitializeComponent runs first in the constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' components is Nothing if nothing was ever added to the container, and disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these objects; assigning a new object to a field
    ''' moves those handlers onto it.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Relations As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAddCard As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtPayment As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtFirstpayday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents ToolStripPaymoney As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' These Boolean fields all start True, so code that reads them sees True until something
    ''' assigns otherwise.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Dim mChkLoop As Boolean = True
    ''' <summary>
    ''' This flag is a string rather than a Boolean and starts as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"

End Class
