' Stand-in for Infragistics UltraCalculator (Infragistics.Win.UltraWinEditors.UltraWinCalc), the
' control Frm_calculator shows: a display over buttons for digits, the point, + - * /, = and
' C (clear all) / CE (clear entry). Buttons are named Btn0..Btn9, BtnPoint, BtnAdd, BtnSub, BtnMul,
' BtnDiv, BtnEquals, BtnClear, BtnClearEntry; the same keys can be typed. Text is the display,
' shown in the control's own style with a trailing point ("0.", "15.", "2.5").
Imports System.ComponentModel
Imports System.Globalization

Namespace Infragistics.Win.UltraWinEditors.UltraWinCalc

    Public Class UltraCalculator
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly mDisplay As New TextBox With {.ReadOnly = True, .TextAlign = HorizontalAlignment.Right, .Text = "0."}
        Private mTotal As Decimal
        Private mOp As String = ""
        Private mEntry As String = ""
        Private mNewEntry As Boolean = True

        Public Sub New()
            Dim grid As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .RowCount = 5}
            For i As Integer = 0 To 3
                grid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25))
            Next
            For i As Integer = 0 To 4
                grid.RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            Next
            Dim keys As String() = {"C", "CE", "/", "*", "7", "8", "9", "-", "4", "5", "6", "+", "1", "2", "3", "=", "0", "."}
            Dim names As String() = {"BtnClear", "BtnClearEntry", "BtnDiv", "BtnMul", "Btn7", "Btn8", "Btn9", "BtnSub", _
                "Btn4", "Btn5", "Btn6", "BtnAdd", "Btn1", "Btn2", "Btn3", "BtnEquals", "Btn0", "BtnPoint"}
            For i As Integer = 0 To names.Length - 1
                Dim key As String = keys(i)
                Dim b As New Button With {.Name = names(i), .Text = key, .Dock = DockStyle.Fill, .Margin = New Padding(2)}
                AddHandler b.Click, Sub() Press(key)
                AddHandler b.KeyPress, AddressOf KeyIn
                grid.Controls.Add(b, If(key = ".", 2, i Mod 4), i \ 4)
                If key = "=" Then grid.SetRowSpan(b, 2)
                If key = "0" Then grid.SetColumnSpan(b, 2)
            Next
            mDisplay.Dock = DockStyle.Top
            mDisplay.Font = New Font(FontFamily.GenericMonospace, 14)
            AddHandler mDisplay.KeyPress, AddressOf KeyIn
            Controls.Add(grid)
            Controls.Add(mDisplay)
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
        Public Overrides Property Text As String
            Get
                Return mDisplay.Text
            End Get
            Set(ByVal value As String)
                mDisplay.Text = value
                mEntry = ""
                mNewEntry = True
            End Set
        End Property

        Private Sub KeyIn(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Dim k As String = e.KeyChar
            If e.KeyChar = ChrW(27) Then k = "C"
            If e.KeyChar = ChrW(8) Then k = "CE"
            If e.KeyChar = "," Then k = "."
            If "0123456789.+-*/=".Contains(k) OrElse k = "C" OrElse k = "CE" Then
                Press(k)
                e.Handled = True
            End If
        End Sub

        ''' <summary>One key of the calculator, as its button does it.</summary>
        Private Sub Press(ByVal key As String)
            Select Case key
                Case "0" To "9", "."
                    If mNewEntry Then mEntry = ""
                    mNewEntry = False
                    If key = "." AndAlso mEntry.Contains(".") Then Return
                    If mEntry.Length < 16 Then mEntry &= key
                    ShowNumber(mEntry)
                Case "+", "-", "*", "/"
                    If Not mNewEntry OrElse mOp = "" Then
                        If Not Apply() Then Return
                    End If
                    mOp = key
                    mNewEntry = True
                Case "="
                    If mOp <> "" AndAlso Apply() Then mOp = ""
                    mNewEntry = True
                Case "C"
                    mTotal = 0 : mOp = "" : mEntry = "" : mNewEntry = True
                    ShowNumber("0")
                Case "CE"
                    mEntry = ""
                    ShowNumber("0")
            End Select
        End Sub

        ''' <summary>Puts the pending operation to the shown number; False after a fault (shown as Error).</summary>
        Private Function Apply() As Boolean
            Dim x As Decimal
            If Not Decimal.TryParse(mDisplay.Text.TrimEnd("."c), NumberStyles.Float, CultureInfo.InvariantCulture, x) Then x = 0
            Try
                Select Case mOp
                    Case "+" : mTotal += x
                    Case "-" : mTotal -= x
                    Case "*" : mTotal *= x
                    Case "/" : mTotal /= x
                    Case Else : mTotal = x
                End Select
                ShowNumber(Math.Round(mTotal, 10).ToString("0.##########", CultureInfo.InvariantCulture))
                Return True
            Catch ex As ArithmeticException
                mTotal = 0 : mOp = "" : mNewEntry = True
                mDisplay.Text = "Error"
                Return False
            End Try
        End Function

        Private Sub ShowNumber(ByVal number As String)
            If number = "" Then number = "0"
            If number.StartsWith(".") Then number = "0" & number
            mDisplay.Text = If(number.Contains("."), number, number & ".")
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
