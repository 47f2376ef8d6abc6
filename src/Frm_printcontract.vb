''' <summary>
''' A Windows Forms screen that prints contract documents for a hire-purchase style record. It looks
''' up a contract by number in Arcardhead and fills the fields on screen. Address and age come from
''' Arhistory for the buyer and for the guarantor in Arcardsecure, and the product text comes from
''' one of four product tables. The print handlers then feed those fields and the Arcardhead row
''' into one of three Stimulsoft report files. Each print writes a Programlog row in a transaction.
''' Every database step shares the module-level myConn: it reopens the connection first and closes
''' it afterwards. Print and design actions are gated by per-user flags loaded once when the form
''' opens.
''' </summary>
Public Class Frm_printcontract
    ''' <summary>
    ''' Read from the Permission row when the form loads. The connection is closed when this is
    ''' false, but nothing else here reads the flag. It starts True, so a user with no Permission
    ''' row keeps full rights.
    ''' </summary>
    Private mCanopen As Boolean = True
    ''' <summary>
    ''' Gates all three print paths. It is checked both by disabling the print buttons and again at
    ''' the top of each PrintData routine, so a caller that skips the button still cannot print.
    ''' </summary>
    Private mCanprint As Boolean = True
    ''' <summary>
    ''' Gates DesignReport for both the toolbar button and the F6 shortcut.
    ''' </summary>
    Private mCandesign As Boolean = True

    ''' <summary>
    ''' Keyboard navigation for the whole form. Enter and Down move to the next control and Up to
    ''' the previous one by injecting Tab keystrokes, while F4, F6 and F9 mirror the Clear, Design
    ''' and Exit toolbar actions.
    ''' </summary>
    Private Sub Frm_printcontract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The plus sign in SendKeys syntax means Shift, so this sends Shift+Tab and moves
            ' focus backwards.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_printcontract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the Enter character handled here
        ' keeps it from also reaching the focused control as a keypress.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the tooltip, applies the user's rights before anything can be clicked, then resets
    ''' every field to its empty state.
    ''' </summary>
    Private Sub Frm_printcontract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.BtnSeekCon, "ค้นหารข้อมูล")
        Call CleckPermission()
        Call ClearText()
    End Sub

    '----------------------------- CleckPermission -----------------------------
    Private Sub CleckPermission()
        ' Looks up the row for the current user and this form's Name in Permission. It copies the
        ' three rights flags and disables the matching toolbar items. Any database error is shown
        ' in a message and leaves the flags at their True defaults.
        Dim mycommand As New OleDb.OleDbCommand
        Dim mySQL As String
        Dim myFormname As String
        Dim dr As OleDb.OleDbDataReader

        ' The form's Name is the key in Permission, so renaming the form changes which permission
        ' row applies.
        myFormname = Me.Name

        Try
            '------------------------------------- Connect Db --------------------------------------
            With myConn
                ' myConn is shared across the program, so any connection left open elsewhere is
                ' closed before it is reset to myStrConn and reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '----------------------------------------------------- Check permission -----------------------------------------------------
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL &= "And Formname=?"
            With mycommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' OleDb matches ? placeholders by position, not by parameter name, so these two
                ' must be added in the same order as the placeholders. Appending an empty string
                ' turns a Nothing user code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormname)
                dr = .ExecuteReader
            End With
            dr.Read()
            ' HasRows reports whether the query returned anything, whatever Read found. With no
            ' matching row, all flags stay True and every button stays enabled.
            If dr.HasRows Then
                mCanopen = dr("Canopen")
                mCanprint = dr("Canprint")
                mCandesign = dr("Candesign")

                If Not mCanprint Then ToolStripPrint1.Enabled = False
                If Not mCanprint Then ToolStripPrint2.Enabled = False
                If Not mCanprint Then ToolStripPrint3.Enabled = False
                If Not mCandesign Then ToolStripDesign.Enabled = False
                ' This closes the connection early when the form may not be opened. The
                ' unconditional Close below would close it anyway.
                If Not mCanopen Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            '------------------ ปิดการต่อฐานข้อมูล ----------------
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing here as well keeps the shared connection from staying open after a failed
            ' query or a failed cast of the rights columns.
            myConn.Close()
        End Try
    End Sub
    '----------------------------- ToolStripClear_Click -----------------------------
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    '----------------------------- ClearText -----------------------------
    Private Sub ClearText()
        ' Resets the form to a blank contract. Dates become the current moment, numeric fields
        ' become 0, and the company name and address come from the program-wide settings. It then
        ' returns to the first tab with the cursor in the contract number box.
        TxtContractno.Text = ""
        TxtDays.DateTime = Now
        TxtFirstpayday.DateTime = Now
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1_raw.Text = ""
        TxtAraddr2_raw.Text = ""
        TxtArage.Value = 0
        TxtCarddes.Text = ""
        TxtIDCard.Text = ""
        Txtdes1.Text = ""
        Txtdes2.Text = ""
        Txtdes3.Text = ""
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoan.Value = 0
        TxtInteresting.Value = 0
        TxtTotalall.Value = 0
        TxtPayround.Value = 0
        TxtPayment.Value = 0
        ' Payday resets to 1 rather than 0, unlike the other numeric fields.
        TxtPayday.Value = 1
        TxtArtitle2.Text = ""
        TxtArname2.Text = ""
        TxtAraddr1_raw2.Text = ""
        TxtAraddr2_raw2.Text = ""
        TxtArage2.Value = 0
        TxtCarddes2.Text = ""
        TxtIDCard2.Text = ""

        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtCompanyTitle.Text = ""
        ' The company block is the only part filled rather than emptied, so a fresh form still
        ' prints the issuing company's details.
        TxtCompanyname.Text = myCompanyName
        TxtCompanyaddr1.Text = myCompanyAddr1
        TxtCompanyaddr2.Text = myCompanyAddr2

        TabControl1.SelectedTab = TabPage1
        ' Focus lands on the contract number box, so leaving it afterwards with text typed
        ' triggers ShowArcard through the Leave handler.
        TxtContractno.Focus()
    End Sub
    '----------------------------------- SaveLog ----------------------------------------
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDb.OleDbTransaction)
        ' Inserts one Programlog row for the contract now in TxtContractno. The form name, the
        ' date from CheckDate and the time from Timenow are written straight into the SQL. The
        ' reference, the event code and the user go through positional parameters. It must run on
        ' myConn inside the caller's transaction.
        Dim mycommand As New OleDb.OleDbCommand
        Dim myFormName As String = "Frm_printcontract"
        Dim mySQL As String

        mySQL = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        mySQL &= " Values ('" & myFormName & "',"
        ' The three ? placeholders are filled by position with Refdoc, Eventdata and Usercode, in
        ' the order the parameters are added below.
        mySQL &= "?,"
        mySQL &= "'" & CheckDate(Now) & "',"
        mySQL &= "'" & Timenow() & "',"
        mySQL &= "?,"
        mySQL &= "?)"
        With mycommand
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            ' OleDb refuses to run a command on a connection with a pending transaction unless the
            ' command is tied to that transaction, so Trx must be the one begun on myConn.
            .Transaction = Trx
            .Parameters.AddWithValue("@Refdoc", TxtContractno.Text)
            .Parameters.AddWithValue("@Eventdata", mEventtype & "")
            .Parameters.AddWithValue("@Usercode", myUserCode & "")
            .ExecuteNonQuery()
        End With
    End Sub
    '----------------------------- ToolStripPrint1_Click -----------------------------
    Private Sub ToolStripPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint1.Click
        Call PrintData1()
    End Sub
    '----------------------------- PrintData -----------------------------
    Private Sub PrintData1()
        ' Prints contract layout Rep_contract1.mrt. It confirms the contract exists in Arcardhead,
        ' logs a "P" event, fills the report variables from the fields on screen, attaches the
        ' Arcardhead row and shows the report. The log is committed only after the report has been
        ' shown.
        Dim myreport As String
        If Not mCanprint Then Exit Sub
        '---------------------------------------------------------- prepare report --------------------------------------------------------
        Dim StiRep As New Stimulsoft.Report.StiReport
        Try
            ' The wait cursor is set before any database work. The Finally block always restores
            ' it, even on the early exit for a missing contract.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            '------------------------------------------------------------------- Connect Odbc -------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The layout file is read from the configured report folder at print time, so editing
            ' the .mrt there changes the output without rebuilding.
            myreport = myReportPath & "\Rep_contract1.mrt"
            Dim mySQL As String
            mySQL = "Select * From Arcardhead "
            mySQL &= " Where Contractno =?"
            Dim dtt1 As String = "Arcardhead"
            Dim da1 As New OleDb.OleDbDataAdapter(mySQL, myConn)
            ' The contract number is taken from the text box as typed. The lookup therefore uses
            ' the current contents even if they were edited after ShowArcard filled the form.
            da1.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim ds As New DataSet
            da1.Fill(ds, dtt1)
            ' Printing needs an Arcardhead row for that number. With none, a message is shown and
            ' nothing is logged or printed.
            If ds.Tables(dtt1).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                myConn.Close()
                Exit Sub
            End If

            '--------------------------------------------------------------- Save Print Event to Database ---------------------------------------------------------------
            Dim Trx As OleDb.OleDbTransaction
            ' The log insert and the report run share this transaction. If anything throws before
            ' Commit, the Catch shows the error, the Commit is skipped, and Finally closes the
            ' connection.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", Trx)
            '----------------------------------------------------------------------- End ----------------------------------------------------------------------------

            StiRep.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            StiRep.Load(myreport)
            ' The report is compiled before its variables are assigned, because the indexer below
            ' sets values on the compiled report.
            StiRep.Compile()
            '----------------------------------------------------------------- getdateset -----------------------------------------------------------------
            StiRep("Companyname") = myCompanyName
            StiRep("Printname") = myUserName
            ' Totalall and Payround are passed through ThaiBaht before printing. The numeric Value
            ' is used here, not the formatted Text.
            StiRep("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            StiRep("Thaibaht2") = ThaiBaht(TxtPayround.Value)
            StiRep("mContractno") = TxtContractno.Text
            StiRep("mDays") = TxtDays.DateTime
            StiRep("mFirstpayday") = TxtFirstpayday.DateTime
            StiRep("mArtitle") = TxtArtitle.Text
            StiRep("mArname") = TxtArname.Text
            StiRep("mAraddr1_raw") = TxtAraddr1_raw.Text
            StiRep("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' Age goes in as an integer from the numeric control, while the guarantor's age
            ' further down goes in as the control's text.
            StiRep("mArage") = CInt(TxtArage.Value)
            StiRep("mCarddes") = TxtCarddes.Text
            StiRep("mIDCard") = TxtIDCard.Text
            StiRep("mdes1") = Txtdes1.Text
            StiRep("mdes2") = Txtdes2.Text
            StiRep("mdes3") = Txtdes3.Text
            ' The money fields are sent as the controls' display text, so the report gets them
            ' exactly as formatted on screen.
            StiRep("mPrice") = TxtPrice.Text
            StiRep("mDown") = TxtDown.Text
            StiRep("mLoan") = TxtLoan.Text
            StiRep("mInteresting") = TxtInteresting.Text
            StiRep("mTotalall") = TxtTotalall.Text
            StiRep("mPayround") = TxtPayround.Text
            StiRep("mPayment") = TxtPayment.Text
            StiRep("mPayday") = TxtPayday.Text
            StiRep("mArtitle2") = TxtArtitle2.Text
            StiRep("mArname2") = TxtArname2.Text
            StiRep("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            StiRep("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            StiRep("mArage2") = TxtArage2.Text
            StiRep("mCarddes2") = TxtCarddes2.Text
            StiRep("mIDCard2") = TxtIDCard2.Text

            StiRep("mAraddr1") = TxtAraddr1.Text
            StiRep("mAraddr2") = TxtAraddr2.Text
            StiRep("mCompanyTitle") = TxtCompanyTitle.Text
            StiRep("mCompanyname") = TxtCompanyname.Text
            StiRep("mCompanyaddr1") = TxtCompanyaddr1.Text
            StiRep("mCompanyaddr2") = TxtCompanyaddr2.Text

            ' Registers the filled DataSet so the report can read the Arcardhead table by the name
            ' given to Fill.
            StiRep.RegData(ds)
            StiRep.Show()
            '----------------------------------------------------------- Commit Transaction -----------------------------------------------------------
            Trx.Commit()
            myConn.Close()
        Catch ex As Exception
            ' ----------------------------------------- กรณีพิมพ์ Error -----------------------------------------
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Closing again here covers the Catch path. After a successful print the connection
            ' has already been closed above.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    '----------------------------- ToolStripPrint2_Click -----------------------------
    Private Sub ToolStripPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint2.Click
        Call PrintData2()
    End Sub
    '----------------------------- PrintData -----------------------------
    Private Sub PrintData2()
        Dim myreport As String
        ' Same steps as PrintData1 but with the Rep_contract2.mrt layout. Any change to the
        ' variable list usually has to be repeated in all three routines.
        If Not mCanprint Then Exit Sub
        '---------------------------------------------------------- prepare report --------------------------------------------------------
        Dim StiRep As New Stimulsoft.Report.StiReport
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            '------------------------------------------------------------------- Connect Odbc -------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only the layout file name differs from the other two print routines.
            myreport = myReportPath & "\Rep_contract2.mrt"
            Dim mySQL As String
            mySQL = "Select * From Arcardhead "
            mySQL &= " Where Contractno =?"
            Dim dtt1 As String = "Arcardhead"
            Dim da1 As New OleDb.OleDbDataAdapter(mySQL, myConn)
            da1.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim ds As New DataSet
            da1.Fill(ds, dtt1)
            If ds.Tables(dtt1).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                myConn.Close()
                Exit Sub
            End If

            '--------------------------------------------------------------- Save Print Event to Database ---------------------------------------------------------------
            Dim Trx As OleDb.OleDbTransaction
            ' Each print gets its own transaction and log entry, so printing two layouts writes
            ' two "P" rows.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", Trx)
            '----------------------------------------------------------------------- End ----------------------------------------------------------------------------

            StiRep.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            StiRep.Load(myreport)
            StiRep.Compile()
            '----------------------------------------------------------------- getdateset -----------------------------------------------------------------
            StiRep("Companyname") = myCompanyName
            StiRep("Printname") = myUserName
            StiRep("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            StiRep("Thaibaht2") = ThaiBaht(TxtPayround.Value)
            StiRep("mContractno") = TxtContractno.Text
            StiRep("mDays") = TxtDays.DateTime
            StiRep("mFirstpayday") = TxtFirstpayday.DateTime
            StiRep("mArtitle") = TxtArtitle.Text
            StiRep("mArname") = TxtArname.Text
            StiRep("mAraddr1_raw") = TxtAraddr1_raw.Text
            StiRep("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' This layout receives the buyer's age as the control's text, whereas PrintData1 and
            ' PrintData3 pass an integer.
            StiRep("mArage") = TxtArage.Text
            StiRep("mCarddes") = TxtCarddes.Text
            StiRep("mIDCard") = TxtIDCard.Text
            StiRep("mdes1") = Txtdes1.Text
            StiRep("mdes2") = Txtdes2.Text
            StiRep("mdes3") = Txtdes3.Text
            StiRep("mPrice") = TxtPrice.Text
            StiRep("mDown") = TxtDown.Text
            StiRep("mLoan") = TxtLoan.Text
            StiRep("mInteresting") = TxtInteresting.Text
            StiRep("mTotalall") = TxtTotalall.Text
            StiRep("mPayround") = TxtPayround.Text
            StiRep("mPayment") = TxtPayment.Text
            StiRep("mPayday") = TxtPayday.Text
            StiRep("mArtitle2") = TxtArtitle2.Text
            StiRep("mArname2") = TxtArname2.Text
            StiRep("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            StiRep("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            StiRep("mArage2") = TxtArage2.Text
            StiRep("mCarddes2") = TxtCarddes2.Text
            StiRep("mIDCard2") = TxtIDCard2.Text

            StiRep("mAraddr1") = TxtAraddr1.Text
            StiRep("mAraddr2") = TxtAraddr2.Text
            StiRep("mCompanyTitle") = TxtCompanyTitle.Text
            StiRep("mCompanyname") = TxtCompanyname.Text
            StiRep("mCompanyaddr1") = TxtCompanyaddr1.Text
            StiRep("mCompanyaddr2") = TxtCompanyaddr2.Text

            StiRep.RegData(ds)
            StiRep.Show()
            '----------------------------------------------------------- Commit Transaction -----------------------------------------------------------
            Trx.Commit()
            myConn.Close()
        Catch ex As Exception
            ' ----------------------------------------- กรณีพิมพ์ Error -----------------------------------------
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    '----------------------------- ToolStripPrint3_Click -----------------------------
    Private Sub ToolStripPrint3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint3.Click
        Call PrintData3()
    End Sub
    '----------------------------- PrintData -----------------------------
    Private Sub PrintData3()
        Dim myreport As String
        ' Same steps as PrintData1 but with the Rep_contract3.mrt layout, including the integer
        ' age value.
        If Not mCanprint Then Exit Sub
        '---------------------------------------------------------- prepare report --------------------------------------------------------
        Dim StiRep As New Stimulsoft.Report.StiReport
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            '------------------------------------------------------------------- Connect Odbc -------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This line selects the third contract layout.
            myreport = myReportPath & "\Rep_contract3.mrt"
            Dim mySQL As String
            mySQL = "Select * From Arcardhead "
            mySQL &= " Where Contractno =?"
            Dim dtt1 As String = "Arcardhead"
            Dim da1 As New OleDb.OleDbDataAdapter(mySQL, myConn)
            da1.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim ds As New DataSet
            da1.Fill(ds, dtt1)
            If ds.Tables(dtt1).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                myConn.Close()
                Exit Sub
            End If

            '--------------------------------------------------------------- Save Print Event to Database ---------------------------------------------------------------
            Dim Trx As OleDb.OleDbTransaction
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", Trx)
            '----------------------------------------------------------------------- End ----------------------------------------------------------------------------

            StiRep.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            StiRep.Load(myreport)
            StiRep.Compile()
            '----------------------------------------------------------------- getdateset -----------------------------------------------------------------
            StiRep("Companyname") = myCompanyName
            StiRep("Printname") = myUserName
            StiRep("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            StiRep("Thaibaht2") = ThaiBaht(TxtPayround.Value)
            StiRep("mContractno") = TxtContractno.Text
            StiRep("mDays") = TxtDays.DateTime
            StiRep("mFirstpayday") = TxtFirstpayday.DateTime
            StiRep("mArtitle") = TxtArtitle.Text
            StiRep("mArname") = TxtArname.Text
            StiRep("mAraddr1_raw") = TxtAraddr1_raw.Text
            StiRep("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' The integer conversion of the age matches PrintData1.
            StiRep("mArage") = CInt(TxtArage.Value)
            StiRep("mCarddes") = TxtCarddes.Text
            StiRep("mIDCard") = TxtIDCard.Text
            StiRep("mdes1") = Txtdes1.Text
            StiRep("mdes2") = Txtdes2.Text
            StiRep("mdes3") = Txtdes3.Text
            StiRep("mPrice") = TxtPrice.Text
            StiRep("mDown") = TxtDown.Text
            StiRep("mLoan") = TxtLoan.Text
            StiRep("mInteresting") = TxtInteresting.Text
            StiRep("mTotalall") = TxtTotalall.Text
            StiRep("mPayround") = TxtPayround.Text
            StiRep("mPayment") = TxtPayment.Text
            StiRep("mPayday") = TxtPayday.Text
            StiRep("mArtitle2") = TxtArtitle2.Text
            StiRep("mArname2") = TxtArname2.Text
            StiRep("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            StiRep("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            StiRep("mArage2") = TxtArage2.Text
            StiRep("mCarddes2") = TxtCarddes2.Text
            StiRep("mIDCard2") = TxtIDCard2.Text

            StiRep("mAraddr1") = TxtAraddr1.Text
            StiRep("mAraddr2") = TxtAraddr2.Text
            StiRep("mCompanyTitle") = TxtCompanyTitle.Text
            StiRep("mCompanyname") = TxtCompanyname.Text
            StiRep("mCompanyaddr1") = TxtCompanyaddr1.Text
            StiRep("mCompanyaddr2") = TxtCompanyaddr2.Text

            StiRep.RegData(ds)
            StiRep.Show()
            '----------------------------------------------------------- Commit Transaction -----------------------------------------------------------
            Trx.Commit()
            myConn.Close()
        Catch ex As Exception
            ' ----------------------------------------- กรณีพิมพ์ Error -----------------------------------------
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    '-------------------------------------ToolStripDesign_Click---------------------------------
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    '--------------------------------------- DesignReport -----------------------------------
    Private Sub DesignReport()
        ' Opens the report design form modally at a fixed screen position. Users without design
        ' rights get nothing, whether they use the button or F6.
        If Not mCandesign Then Exit Sub
        Dim ShowRecord As New Frm_printdesigncontract
        ShowRecord.Location = New Point(159, 101)
        ShowRecord.ShowDialog(Me)
    End Sub

    '-------------------------------------BtnSeekCar_Click-----------------------------------
    Private Sub BtnSeekCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCon.Click
        ' Opens the contract search form modally. It then loads whatever contract number is in the
        ' shared myFormParameterStrA once that dialog closes.
        Dim ShowRecord As New Frm_seekarcard
        ShowRecord.Location = New Point(159, 101)
        ShowRecord.ShowDialog(Me)
        ' ShowArcard exits at once on an empty string, so closing the search without choosing a
        ' contract leaves the form as it was, provided the shared value is empty.
        Call ShowArcard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    '----------------------------------- TxtContractno_Leave ----------------------------------------
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Leaving the contract box with any text reloads the whole form from the database. Any
        ' manual edits to the other fields are overwritten.
        If TxtContractno.Text.Length > 0 Then
            Call ShowArcard(TxtContractno.Text)
        End If
    End Sub

    '-------------------------------------ShowCard-----------------------------------
    Private Sub ShowArcard(ByVal SeekCode As String)
        ' Fills the form from one contract in six dependent lookups on one command and connection.
        ' First the Arcardhead header, then the buyer's Arhistory, then the product row chosen by
        ' Stgroup. After that come the guarantor in Arcardsecure and the guarantor's Arhistory.
        ' Each step needs values set by the one before it.
        Dim mycommand As New OleDb.OleDbCommand
        Dim mySQL As String
        Dim dr As OleDb.OleDbDataReader

        Try
            ' This check is inside the Try, so the connection is not touched when no contract
            ' number is given.
            If SeekCode.Length = 0 Then Exit Sub
            '------------------------------------- Connect Db --------------------------------------
            With myConn
                ' As elsewhere, the shared connection is reset and reopened for this lookup and
                ' closed again at the end.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Arcardhead Where Contractno=? "
            With mycommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' One command object is reused for every query below. Clearing the parameters each
                ' time keeps only one ? value bound per query.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                dr = .ExecuteReader
            End With
            ' A contract number that is not found leaves every field unchanged, because the whole
            ' fill is skipped when HasRows is false.
            dr.Read()
            If dr.HasRows Then
                '----------------------------------------------------------------------- get tab1 -----------------------------------------------------------
                TxtContractno.Text = dr("Contractno")
                TxtDays.DateTime = dr("Days")
                TxtFirstpayday.DateTime = dr("Firstpayday")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
                TxtIDCard.Text = dr("IDCard")
                TxtPrice.Value = dr("Price")
                TxtDown.Value = dr("Down")
                TxtLoan.Value = dr("Loan")
                TxtInteresting.Value = dr("Interesting")
                TxtTotalall.Value = dr("Totalall")
                TxtPayround.Value = dr("Payround")
                TxtPayment.Value = dr("Payment")
                TxtPayday.Value = dr("Payday")
                ' Stgroup and Refproduct are kept in labels so the product lookup below can choose
                ' its table and key from them.
                LabelDes.Text = dr("Stgroup")
                LabelRefproduct.Text = dr("Refproduct")

                ' The expression compares the text box with itself, so this block runs for every
                ' contract that was found.
                If TxtIDCard.Text = TxtIDCard.Text Then
                    ' The open reader must be closed before another command runs on the same
                    ' connection. Each later lookup closes the previous reader first.
                    dr.Close()
                    mySQL = "Select * From Arhistory Where IDCard=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        ' The buyer's address, age and card details come from Arhistory, keyed by
                        ' the ID card number just read from the contract.
                        TxtAraddr1_raw.Text = dr("Araddr1_raw")
                        TxtAraddr2_raw.Text = dr("Araddr2_raw")
                        TxtArage.Value = dr("Arage")
                        TxtCarddes.Text = dr("Carddes")

                        ' The raw address is also copied into TxtAraddr1 and TxtAraddr2, which are
                        ' sent to the report as separate variables from the raw fields.
                        TxtAraddr1.Text = dr("Araddr1_raw")
                        TxtAraddr2.Text = dr("Araddr2_raw")
                    Else
                        ' With no history row, the buyer's address fields are blanked so no values
                        ' are left over from a previously loaded contract.
                        TxtAraddr1_raw.Text = ""
                        TxtAraddr2_raw.Text = ""
                        TxtArage.Value = 0
                        TxtCarddes.Text = ""

                        TxtAraddr1.Text = ""
                        TxtAraddr2.Text = ""
                    End If
                End If
                ' The history reader is closed here so the product query can run.
                dr.Close()
                '################################################    dis    ######################################################
                If LabelDes.Text = "1" Then
                    ' Stgroup "1" selects the Electronic table, keyed by serial number. Groups
                    ' "2", "3" and "4" use Car, Property and Other. Any other value leaves the
                    ' three description lines as they were.
                    mySQL = "Select * From Electronic "
                    mySQL &= " Where Electronic_SN=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Electronic_SN", LabelRefproduct.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        ' The description line is built by joining the product columns with fixed
                        ' Thai labels in between. Only two lines are used for electronics, and the
                        ' third is blanked.
                        Txtdes1.Text = dr("Electronic_part") & " ยี่ห้อ " & dr("Electronic_brand") & "  รุ่น " & dr("Electronic_model") & "  สี " & dr("Electronic_color") & "  หมายเลขเครื่อง " & dr("Electronic_SN")
                        Txtdes2.Text = dr("Electronic_other")
                        Txtdes3.Text = ""

                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                ElseIf LabelDes.Text = "2" Then
                    ' For group "2", Refproduct is matched against the car's engine number,
                    ' Car_machineno.
                    mySQL = "Select * From Car "
                    mySQL &= " Where Car_machineno=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Car_machineno", LabelRefproduct.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        ' Car details span all three description lines, with registration data on
                        ' the second and the registration date on the third.
                        Txtdes1.Text = dr("Car_part") & " ยี่ห้อ " & dr("Car_brand") & "  รุ่น " & dr("Car_model") & "  สี " & dr("Car_color") & "  รุ่นปี " & dr("Car_modelyear") & "  หมายเลขตัวรถ " & dr("Car_tankno")
                        Txtdes2.Text = "หมายเลขเครื่องยนต์ " & dr("Car_machineno") & "  หมายเลขทะเบียนรถ " & dr("Car_regno") & "  จังหวัด " & dr("Car_province")
                        ' Car_gegis is concatenated as returned by the reader, so its printed form
                        ' depends on how the value converts to text.
                        Txtdes3.Text = "วันที่จดทะเบียน " & dr("Car_gegis")

                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                ElseIf LabelDes.Text = "3" Then
                    ' For group "3", Refproduct is a PropertyID, and the land description columns
                    ' are paired two per line.
                    mySQL = "Select * From Property "
                    mySQL &= " Where PropertyID=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@PropertyID", LabelRefproduct.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        Txtdes1.Text = dr("Property_part") & "  " & dr("Landdes1")
                        Txtdes2.Text = dr("Landdes2") & "  " & dr("Landdes3")
                        Txtdes3.Text = dr("Landdes4") & "  " & dr("Landdes5")

                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                ElseIf LabelDes.Text = "4" Then
                    ' For group "4", Refproduct is an OtherID, and the free description columns
                    ' are laid out like the property ones.
                    mySQL = "Select * From Other "
                    mySQL &= " Where OtherID=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", LabelRefproduct.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        Txtdes1.Text = dr("Other_part") & " ยี่ห้อ " & dr("Other_brand") & "  " & dr("Otherdes1")
                        Txtdes2.Text = dr("Otherdes2") & "  " & dr("Otherdes3")
                        Txtdes3.Text = dr("Otherdes4") & "  " & dr("Otherdes5")

                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                End If
                '#############################################################################################################

                If TxtContractno.Text = TxtContractno.Text Then
                    ' The condition above compares the contract number with itself, so the
                    ' guarantor lookup always runs. This Close releases the product reader, or is
                    ' a harmless repeat when no product query ran.
                    dr.Close()
                    ' Only the first guarantor row returned for the contract is used, because the
                    ' reader is read just once.
                    mySQL = "Select * From Arcardsecure Where Contractno=? "
                    With mycommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        ' The guarantor's ID card from Arcardsecure becomes the key for the second
                        ' Arhistory lookup below.
                        TxtIDCard2.Text = dr("SecuID")
                        TxtArtitle2.Text = dr("Secutitle")
                        TxtArname2.Text = dr("Secuname")


                    Else
                        TxtIDCard2.Text = ""
                        TxtArtitle2.Text = ""
                        TxtArname2.Text = ""

                    End If

                    ' The condition compares the text with itself, so the guarantor's history is
                    ' queried even when the ID was just blanked. An empty ID simply finds no row
                    ' and clears the fields.
                    If TxtIDCard2.Text = TxtIDCard2.Text Then

                        ' The Arcardsecure reader has to be closed before the second Arhistory
                        ' query can run on the same connection.
                        dr.Close()
                        mySQL = "Select * From Arhistory Where IDCard=? "
                        With mycommand
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@IDCard", TxtIDCard2.Text)
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            ' The guarantor's age goes into a numeric control here, but PrintData
                            ' sends that control's Text to the report.
                            TxtAraddr1_raw2.Text = dr("Araddr1_raw")
                            TxtAraddr2_raw2.Text = dr("Araddr2_raw")
                            TxtArage2.Value = dr("Arage")
                            TxtCarddes2.Text = dr("Carddes")

                        Else
                            TxtAraddr1_raw2.Text = ""
                            TxtAraddr2_raw2.Text = ""
                            TxtArage2.Value = 0
                            TxtCarddes2.Text = ""
                        End If
                    End If
                End If
                ' This closes the last reader opened, whichever branch ran, before the connection
                ' itself is closed.
                dr.Close()
            End If
            ' The connection is closed even when no contract matched, because this line sits
            ' outside the HasRows block.
            myConn.Close()
        Catch ex As Exception
            '------------------ ปิดการต่อฐานข้อมูล ----------------
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' After any failure partway through the fill, the shared connection is closed so later
            ' lookups start from a closed state.
            myConn.Close()
        End Try
    End Sub

    '-------------------------------------ToolStripExit_Click-----------------------------------
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
