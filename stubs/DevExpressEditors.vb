' Stand-in for the DevExpress editors library (XtraEditors: CalcEdit, DateEdit, the repository items
' that grid columns edit with, editor buttons and masks) and its helper namespaces Utils, Data and
' LookAndFeel. Written for NorsaTor from the way its forms call them; looks are plain properties.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.Utils
    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    ' A display or edit format: FormatString is a .NET format ("n2") or a composite one ("{0:n2}").
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Friend ReadOnly Property CellFormat As String
            Get
                Dim s = If(FormatString, "")
                If s.StartsWith("{0:") AndAlso s.EndsWith("}") Then Return s.Substring(3, s.Length - 4)
                Return s
            End Get
        End Property

        ''' <summary>
        ''' FormatType is not checked: the format string applies even with FormatType.None, whereas
        ''' DevExpress formats nothing when the type is None.
        ''' </summary>
        Friend Function Format(ByVal value As IFormattable) As String
            Return value.ToString(CellFormat, CultureInfo.CurrentCulture)
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    ' The designer's AddRange lists (buttons, combo items, repository items, views).
    Public Class ItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Public Sub AddRange(ByVal items As T())
            For Each x In items
                Add(x)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        None
        Sum
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Office2003
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        ''' <summary>
        ''' Style is only stored in this stub; DevExpress's DefaultLookAndFeel applies it to the
        ''' application's DevExpress controls.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        Simple
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Enum StyleIndeterminate
        Grayed
        Unchecked
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public ReadOnly Property Kind As ButtonPredefines
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' A repository item holds an editor's settings; a grid column edits its cells with it.
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property AccessibleName As String = ""
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        ''' <summary>
        ''' Mask and NullText are stored but never read, so typing is not held to the mask and an
        ''' empty value shows no placeholder text, unlike DevExpress's editors.
        ''' </summary>
        Public ReadOnly Property Mask As New Global.DevExpress.XtraEditors.Mask.MaskProperties
        Public Property NullText As String = ""
        Public Property CharacterCasing As CharacterCasing
        Public Property ValidateOnEnterKey As Boolean
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New ItemCollection(Of EditorButton)
        Public Property CloseUpKey As KeyShortcut
        Public Event ButtonClick As ButtonPressedEventHandler

        ' Raises ButtonClick as a press of the editor's button does: a grid cell's button (or
        ' Ctrl+Enter in the cell) calls this, and a test may call it directly.
        Public Sub PerformClick(Optional ByVal button As EditorButton = Nothing)
            If button Is Nothing Then button = If(Buttons.Count > 0, Buttons(0), New EditorButton())
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New ItemCollection(Of Object)
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object
        Public Property NullStyle As StyleIndeterminate
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Class ControlNavigator
        Public Property Name As String = ""
    End Class

    ' A numeric box: Value is the number; the text shows it in DisplayFormat, or EditFormat while
    ' the box has the focus, and what the user types becomes the Value at once.
    Public Class CalcEdit
        Inherits TextBox
        Private mValue As Decimal
        Private mShowing As Boolean
        Public Event ValueChanged As EventHandler

        ''' <summary>
        ''' Built on a plain TextBox, this CalcEdit has no drop-down calculator, which DevExpress's
        ''' CalcEdit has.
        ''' </summary>
        Public Sub New()
            TextAlign = HorizontalAlignment.Right
            ShowValue(False)
        End Sub

        Public ReadOnly Property Properties As New RepositoryItemCalcEdit

        Public Property Value As Decimal
            Get
                Return mValue
            End Get
            Set(ByVal v As Decimal)
                Store(v)
                ShowValue(Focused)
            End Set
        End Property

        Private Sub Store(ByVal v As Decimal)
            If v = mValue Then Return
            mValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowValue(ByVal editing As Boolean)
            mShowing = True
            Text = If(editing, Properties.EditFormat, Properties.DisplayFormat).Format(mValue)
            mShowing = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Dim d As Decimal
            If Not mShowing Then
                If Text.Trim() = "" Then
                    Store(0)
                ElseIf Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then
                    Store(d)
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ShowValue(Focused)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            ShowValue(True)
            SelectAll()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            ShowValue(False)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim sep = CultureInfo.CurrentCulture.NumberFormat
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               (sep.NumberDecimalSeparator & sep.NumberGroupSeparator & sep.NegativeSign).IndexOf(e.KeyChar) < 0 Then e.Handled = True
        End Sub
    End Class

    ' A date box: EditValue is a Date or Nothing (empty), DateTime gives Date.MinValue when empty.
    ' The text shows the short date; typed text that reads as a date becomes the value; Alt+Down
    ' drops a calendar.
    Public Class DateEdit
        Inherits TextBox
        Private mValue As Object
        Private mShowing As Boolean

        Public ReadOnly Property Properties As New RepositoryItemDateEdit

        Public Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) OrElse v.ToString().Trim() = "" Then mValue = Nothing Else mValue = CDate(v)
                ShowValue()
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return If(mValue Is Nothing, Date.MinValue, CDate(mValue))
            End Get
            Set(ByVal v As Date)
                EditValue = v
            End Set
        End Property

        Private Sub ShowValue()
            mShowing = True
            Text = If(mValue Is Nothing, "", CDate(mValue).ToString("d"))
            mShowing = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Dim d As Date
            If Not mShowing Then
                If Text.Trim() = "" Then
                    mValue = Nothing
                ElseIf Date.TryParse(Text, d) Then
                    mValue = d
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            ShowValue()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            ' Only Alt+Down opens the calendar here, since the box draws no drop-down button,
            ' unlike DevExpress's DateEdit.
            If e.Alt AndAlso e.KeyCode = Keys.Down Then
                Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
                If mValue IsNot Nothing Then cal.SetDate(CDate(mValue))
                Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
                drop.Items.Add(New ToolStripControlHost(cal))
                AddHandler cal.DateSelected, Sub(s, a)
                                                 Me.DateTime = a.Start
                                                 drop.Close()
                                             End Sub
                drop.Show(Me, 0, Height)
                e.Handled = True
            End If
        End Sub
    End Class
End Namespace
