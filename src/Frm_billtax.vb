' Partial Windows Forms class that declares a set of DevExpress calculator and date editors,
' buttons, labels and a grid view, together with private Boolean and string flags. It releases its
' component container when it is disposed, and the constructor runs InitializeComponent before the
' form is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' Components are touched only on an explicit Dispose, and only if the container was
            ' ever created, since it can be Nothing.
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
    ''' WithEvents lets Handles clauses attach to these controls' events.
    ''' </summary>
    Friend WithEvents TxtTotalamount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekUser As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnViewcard As System.Windows.Forms.Button
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button

    ''' <summary>
    ''' All of these flags start as True, and nothing here changes them.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    Private mChkLoop As Boolean = True
    ''' <summary>
    ''' These string flags start as "N".
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkruntemp As String = "N"

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
