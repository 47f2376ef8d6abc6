' Prints a warning report for one credit contract and lets the user design that report's layout. A
' contract number, typed or picked from a search dialog, loads the contract header and a product
' description. The description comes from one of four product tables, chosen by the contract's
' group code. CalcPaynow works out the overdue installment range, count and amount up to the
' chosen date, and PrintData passes these values into the report as variables. Every database step
' reopens the shared myConn with myStrConn and closes it again, so no method relies on a
' connection left open by another.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils


Public Class Frm_printwaring
    ''' <summary>
    ''' The three permission flags default to True and change only when CleckPermission finds a
    ''' matching Permission row, so a user with no row for this form may print and design.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    '------------------------------------------------------------------------------------
    Private Sub Frm_printwaring_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call CLearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_printwaring_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character as handled stops it from being processed further once
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub


    Private Sub Frm_printwaring_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are read before the form is cleared, so the print and design toolbar buttons
        ' are already disabled before the user can use them.
        Call CleckPermission()
        Call ClearText()
    End Sub
    '---------------------------
    Private Sub CleckPermission()
        Dim aCmd As New OleDb.OleDbCommand
        Dim aFormName As String = Me.Name
        Dim aSql As String
        Dim aDr As OleDb.OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Permission rows are keyed by the user's code and this form's Name, so renaming the
            ' form changes which row applies.
            aSql = "Select * From Permission Where Personcode=? "
            aSql = aSql & "And Formname=?"
            With aCmd
                .CommandType = CommandType.Text
                .CommandText = aSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", aFormName)
                aDr = .ExecuteReader
            End With

            ' Only the first matching row is used; Read is called before HasRows and its result is
            ' ignored, which is harmless here because HasRows decides whether any fields are read.
            aDr.Read()
            If aDr.HasRows Then
                mCanopen = CBool(aDr("Canopen"))
                mCanprint = CBool(aDr("Canprint"))
                mCandesign = CBool(aDr("Candesign"))

                ' Disabling the buttons covers mouse clicks only; the F5 and F6 keys reach
                ' PrintData and DesignReport directly, which is why those methods check the flags
                ' again.
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Dates reset to the current moment and amounts to zero, so a cleared form can still be
        ' printed or calculated without null values.
        TxtContractno.Text = ""
        TxtDays.DateTime = Now
        TxtToday.DateTime = Now
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtDes.Text = ""
        TxtDatelinebegin.DateTime = Now
        TxtDatelineend.DateTime = Now
        TxtPaymentend.Value = 0
        TxtPayround.Value = 0
        TxtTotalend.Value = 0
        TxtDayend.DateTime = Now
        TxtName.Text = ""

        TxtContractno.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The search dialog is modal, so ShowArcard runs only after it closes. It reads the shared
        ' myFormParameterStrA, and ShowArcard exits at once if that value is empty.
        Dim frmSeekData As New Frm_seekarcard

        With frmSeekData
            .Location = New Point(159, 101)
            .ShowDialog(Me)
        End With
        Call ShowArcard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    Private Sub TxtContractno_Leave(sender As Object, e As System.EventArgs) Handles TxtContractno.Leave
        ' Leaving an empty contract box does nothing, so tabbing past the field does not trigger a
        ' lookup.
        If TxtContractno.Text.Length > 0 Then
            ShowArcard(TxtContractno.Text)
        End If
    End Sub
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim aCmd As New OleDb.OleDbCommand
        Dim aDr As OleDb.OleDbDataReader
        Dim aSql As String

        Try
            ' The early exit happens before the connection is opened, so nothing needs closing on
            ' this path.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            aSql = "Select * From Arcardhead Where Contractno=? "
            With aCmd
                .CommandType = CommandType.Text
                .CommandText = aSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                aDr = .ExecuteReader
            End With

            ' When no header row matches, the form keeps whatever it showed before; the fields are
            ' not cleared. A DBNull in any column makes CStr, CDate or CDec throw, and the Catch
            ' below shows the message box.
            aDr.Read()
            If aDr.HasRows Then
                TxtContractno.Text = CStr(aDr("Contractno"))
                TxtDays.DateTime = CDate(aDr("Days"))
                TxtArtitle.Text = CStr(aDr("Artitle"))
                TxtArname.Text = CStr(aDr("Arname"))
                LabelDes.Text = CStr(aDr("IDCard"))
                TxtPayround.Value = CDec(aDr("Payround"))
                LabelDes.Text = CStr(aDr("Stgroup"))
                LabelRefproduct.Text = CStr(aDr("Refproduct"))
                ' The header reader must be closed before the same connection runs the product
                ' query, because an OleDb connection allows one open reader at a time.
                aDr.Close()
                ' The group code picks the product table: 1 is Electronic by Electronic_SN, 2 is
                ' Car by Car_machineno, 3 is Property by PropertyID and 4 is Other by OtherID.
                ' Each is matched on Refproduct. For any other code, TxtDes keeps its previous
                ' text.
                If LabelDes.Text = "1" Then
                    aSql = "Select * From Electronic "
                    aSql = aSql & " Where Electronic_SN=? "

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        ' The command object is reused from the header query, so its old parameter
                        ' must be cleared. OleDb binds parameters by position, not by name.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Electronic_SN", LabelRefproduct.Text)
                        aDr = .ExecuteReader
                    End With

                    aDr.Read()
                    If aDr.HasRows Then
                        TxtDes.Text = CStr(aDr("Electronic_part"))
                    Else
                        TxtDes.Text = ""
                    End If
                ElseIf LabelDes.Text = "2" Then
                    aSql = "Select * From Car "
                    aSql = aSql & " Where Car_machineno=? "

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Car_machineno", LabelRefproduct.Text)
                        aDr = .ExecuteReader
                    End With

                    aDr.Read()
                    If aDr.HasRows Then
                        TxtDes.Text = CStr(aDr("Car_part"))
                    Else
                        TxtDes.Text = ""
                    End If


                ElseIf LabelDes.Text = "3" Then
                    aSql = "Select * From Property "
                    aSql = aSql & " Where PropertyID=? "

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@PropertyID", LabelRefproduct.Text)
                        aDr = .ExecuteReader
                    End With

                    aDr.Read()
                    If aDr.HasRows Then
                        TxtDes.Text = CStr(aDr("Property_part"))
                    Else
                        TxtDes.Text = ""
                    End If


                ElseIf LabelDes.Text = "4" Then

                    aSql = "Select * From Other "
                    aSql = aSql & " Where OtherID=? "

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = aSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", LabelRefproduct.Text)
                        aDr = .ExecuteReader
                    End With

                    aDr.Read()
                    If aDr.HasRows Then
                        TxtDes.Text = CStr(aDr("Other_part"))
                    Else
                        TxtDes.Text = ""
                    End If
                End If
                ' On the branches with no product query this closes the header reader a second
                ' time, which does not raise an error.
                aDr.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    Private Sub PrintData()
        Dim OleAdapter As OleDb.OleDbDataAdapter
        Dim myDataset As DataSet
        Dim aSql As String
        Dim aFileName As String
        Dim aFileTable As String
        Dim aReport As StiReport

        ' This check repeats the permission test because the F5 key bypasses the disabled toolbar
        ' button.
        If mCanprint = False Then Exit Sub
        aReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The template file is read from the shared report folder. A missing file makes Load
            ' throw, and the Catch reports it.
            aFileName = myReportPath & "\Rep_warning.mrt"

            aSql = "Select * From Arcardhead "
            aSql = aSql & " Where Contractno =?"

            aFileTable = "Arcardhead"

            OleAdapter = New OleDb.OleDbDataAdapter(aSql, myConn)
            OleAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            myDataset = New DataSet
            OleAdapter.Fill(myDataset, aFileTable)
            ' When no row matches the contract, the report is not built. The Finally block still
            ' restores the cursor and closes the connection.
            If myDataset.Tables(aFileTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", _
                  MessageBoxButtons.OK, MessageBoxIcon.Information)

                myConn.Close()
                Exit Sub
            Else
                With aReport
                    .ScriptLanguage = StiReportLanguageType.Vb
                    .Load(aFileName)
                    ' The template is compiled before the Item assignments, so the values go into
                    ' the compiled report's variables. The data set is registered last, just
                    ' before Show.
                    .Compile()

                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("CompanyAddr1") = myCompanyAddr1
                    .Item("CompanyAddr2") = myCompanyAddr2
                    .Item("Companytel") = myCompanyTel
                    ' Only the amount-in-words variable is built from the numeric Value; the other
                    ' amount variables take the editors' display Text.
                    .Item("Thaibaht1") = ThaiBaht(TxtTotalend.Value)

                    .Item("mContractno") = TxtContractno.Text
                    .Item("mDays") = TxtDays.DateTime
                    .Item("mToday") = TxtToday.DateTime
                    .Item("mArtitle") = TxtArtitle.Text
                    .Item("mArname") = TxtArname.Text
                    .Item("mDes") = TxtDes.Text
                    .Item("mDatelinebegin") = TxtDatelinebegin.DateTime
                    .Item("mDatelineend") = TxtDatelineend.DateTime
                    .Item("mPaymentend") = TxtPaymentend.Text
                    .Item("mPayround") = TxtPayround.Text
                    .Item("mTatalend") = TxtTotalend.Text
                    .Item("mDayend") = TxtDayend.DateTime
                    .Item("mName") = TxtName.Text


                    ' Registering the data set exposes the contract's Arcardhead row to the
                    ' template under the table name used in Fill.
                    .RegData(myDataset)
                    .Show()
                End With
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    Private Sub DesignReport()
        Dim OleAdapter As OleDb.OleDbDataAdapter
        Dim myDataset As DataSet
        Dim aFileName As String
        Dim aSql As String
        Dim myReport As StiReport

        ' The design permission is checked here because the F6 key bypasses the disabled toolbar
        ' button.
        If mCandesign = False Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' All contracts are loaded in contract order so that the designer has real data to
            ' preview. Unlike PrintData, no variables are set and the template is not compiled
            ' before Design opens.
            aSql = "Select * From Arcardhead Order By Contractno"
            OleAdapter = New OleDb.OleDbDataAdapter(aSql, myConn)
            myDataset = New DataSet
            OleAdapter.Fill(myDataset, "Arcardhead")

            aFileName = myReportPath & "\Rep_warning.mrt"
            With myReport
                .ScriptLanguage = StiReportLanguageType.Vb
                .Load(aFileName)
                .RegData(myDataset)
                .Design()
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


    Private Sub BtnCalmoney_Click(sender As System.Object, e As System.EventArgs) Handles BtnCalmoney.Click
        Call CalcPaynow()
    End Sub

    Private Sub CalcPaynow()
        Dim aCmd As New OleDb.OleDbCommand
        Dim aOleDb As OleDb.OleDbDataAdapter
        Dim aDs As DataSet
        Dim aSql As String
        Dim i As Integer
        Dim chk1 As Decimal
        Dim chk2 As Decimal
        Dim chk3 As Decimal
        Dim aDt As DataTable
        Dim aDr As DataRow

        Try
            ' A blank or whitespace-only contract number ends the calculation before any database
            ' work, and the total fields keep their values.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub

            chk3 = 0
            chk1 = 0
            chk2 = 0

            With aCmd
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                aSql = "Select * From View_arcard   "
                aSql = aSql & "Where ContractNo = ? "
                ' The contract number is passed as a parameter, but the date cut-off is built into
                ' the SQL text from SeekDate's result. The single question mark still binds to the
                ' one parameter.
                aSql = aSql & "And  Dateline <=  " & SeekDate(TxtToday.DateTime) & " "
                aSql = aSql & "And Status = 'N' "
                aSql = aSql & "Order By Dateline "

                aOleDb = New OleDb.OleDbDataAdapter(aSql, myConn)
                aOleDb.SelectCommand.Parameters.AddWithValue("@ContractNo", TxtContractno.Text)
                aDs = New DataSet
                aDs.Clear()
                aOleDb.Fill(aDs, "View_chkcard")
                aDt = aDs.Tables("View_chkcard")
                ' When no unpaid installment is due by the chosen date, the three amount fields
                ' are zeroed so that a later print shows nothing owing.
                If aDt.Rows.Count = 0 Then
                    MessageBox.Show("ลูกหนี้รายนี้ไม่มียอดค้างชำระโปรดตรวจสอบ !", "Message", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtTotalend.Value = 0
                    TxtPayround.Value = 0
                    TxtPaymentend.Value = 0

                    myConn.Close()
                    Exit Sub
                End If

                ' Rows are ordered by Dateline, so row 0 gives the first overdue installment and
                ' the last row gives the latest one. With a single row, both branches run on that
                ' row. The installment amount finally shown comes from the last row.
                For i = 0 To aDt.Rows.Count - 1
                    If i = 0 Then
                        chk1 = CDec(aDt.Rows(i)("Item"))
                        TxtDatelinebegin.DateTime = CDate(aDt.Rows(i)("Dateline"))
                        TxtPayround.Value = CDec(aDt.Rows(i)("Payround"))
                    End If

                    If i = (aDt.Rows.Count - 1) Then
                        chk2 = CDec(aDt.Rows(i)("Item"))
                        TxtDatelineend.DateTime = CDate(aDt.Rows(i)("Dateline"))
                        TxtPayround.Value = CDec(aDt.Rows(i)("Payround"))
                    End If
                Next


                ' The count comes from installment numbers, not from the number of rows. For
                ' example, first Item 3 and last Item 7 give 7 - 3 + 1 = 5 installments, even if
                ' some numbers in between are missing from the result.
                chk3 = chk2 - chk1 + 1  ' เอาจำนวนงวดทั้งหมด
                TxtPaymentend.Value = chk3

                ' For example, an installment of 1500 and 5 installments gives a total of 7500.
                TxtTotalend.Value = TxtPayround.Value * TxtPaymentend.Value
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtPaymentend_Leave(sender As Object, e As System.EventArgs) Handles TxtPaymentend.Leave
        ' After a manual edit to either the count or the installment amount, the total is
        ' recalculated as the same product that CalcPaynow computes.
        TxtTotalend.Value = TxtPayround.Value * TxtPaymentend.Value
    End Sub

    Private Sub TxtPayround_Leave(sender As Object, e As System.EventArgs) Handles TxtPayround.Leave
        TxtTotalend.Value = TxtPayround.Value * TxtPaymentend.Value
    End Sub
End Class
