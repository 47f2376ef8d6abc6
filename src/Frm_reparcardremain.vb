''' <summary>
''' Builds one of six outstanding-installment reports from View_arcard and shows it in a Stimulsoft
''' viewer or designer, chosen by which of RadioButton1 to RadioButton6 is checked. The radio Click
''' handlers and ClearText show only the inputs the chosen mode reads. BtnSeek and ShowData fill the
''' person or zone code and its description for modes 2 and 3. PrintData runs its queries on the
''' shared myModule.myConn, walks each result through GridView's focused row, and appends hand-built
''' rows to a DataTable shaped by a placeholder query; in modes 1 to 3 it calls CalAdj per row to
''' accumulate fines in form fields. CleckPermission sets flags on load that PrintData and
''' DesignReport test first.
''' </summary>
Public Class Frm_reparcardremain
    ''' <summary>
    ''' Permission flags start as True and are only lowered by CleckPermission when a Permission row
    ''' exists for the user and this form. PrintData tests mCanprint and DesignReport tests
    ''' mCandesign themselves, so the function-key shortcuts are blocked as well as the disabled
    ''' toolbar items.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Name or description found by ShowData for the code in TxtCode1, empty when the lookup finds
    ''' no row or the row has no name. It only appears in the ShowCondition header of the person and
    ''' zone reports. ClearText and the radio handlers do not clear it, so it keeps its value until
    ''' ShowData runs again with a non-empty code.
    ''' </summary>
    Dim mDes As String
    ''' <summary>
    ''' Number of days from the focused grid row's Dateline to the date passed to CalAdj; a fine is
    ''' charged for that row only when this is greater than myDayadj.
    ''' </summary>
    Dim mDateQuan As Integer
    ''' <summary>
    ''' Form-level counter used by PrintData in modes 1 to 3. After the read loop it equals the
    ''' number of filled slots in mContractnos, which is why the per-contract loop runs from 0 to i
    ''' - 1 and ignores the unused tail of the array.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Finetype of the last unpaid row of the contract being processed, held as text. CalAdj
    ''' compares it with "1" to "4" to pick a fine formula; any other value leaves the fine total as
    ''' it is, so such contracts print a fine of 0.
    ''' </summary>
    Dim mCardFinetype As String
    ''' <summary>
    ''' Rate read from the Fineformula column that matches mCardFinetype. It is a String, so
    ''' CalAdj's multiplications rely on Visual Basic converting the text to a number at run time;
    ''' text that cannot be converted raises an exception that CalAdj reports in a message box.
    ''' </summary>
    Dim mFinetype As String
    ''' <summary>
    ''' 1-based position of the current unpaid row within its contract. PrintData writes it to
    ''' Itemremain on every pass, so the last value is the count of unpaid rows, and CalAdj uses it
    ''' as a multiplier in formulas 2, 3 and 4.
    ''' </summary>
    Dim mItem As Decimal
    ''' <summary>
    ''' Fine for a single row under formula 1 only; the other formulas write mTotalAdjmoney directly
    ''' without this intermediate value.
    ''' </summary>
    Dim mAdjmoney As Decimal
    ''' <summary>
    ''' Running fine for the contract being processed. PrintData zeroes it before each contract's
    ''' row loop, CalAdj changes it once per row, and the value left after the last row is what goes
    ''' into Adjmoney and into the Totalalls sum.
    ''' </summary>
    Dim mTotalAdjmoney As Decimal
    ''' <summary>
    ''' Permissions are read before the layout is reset, so the Print and Design toolbar items are
    ''' already disabled when the form first appears.
    ''' </summary>
    Private Sub Frm_reparcardremain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Form-wide keyboard shortcuts: Enter and Down move to the next control, Up to the previous
    ''' one, F4 resets the inputs, F5 prints, F6 opens the designer and F9 closes the form. A form
    ''' receives keys typed into its child controls only while its KeyPreview property is on.
    ''' </summary>
    Private Sub Frm_reparcardremain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait pushes a Tab keystroke through the normal focus order and waits for it to
            ' be processed, so the tab order of the controls decides where focus lands.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The plus sign is SendKeys notation for Shift, so this sends Shift+Tab and moves
            ' focus backwards in the tab order.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 call PrintData and DesignReport directly rather than going through the
            ' toolbar, which is why those methods repeat the permission test instead of relying on
            ' the toolbar items being disabled.
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Enter has already been turned into a Tab by the KeyDown handler; marking the carriage-return
    ''' character as handled stops the focused control from also acting on it.
    ''' </summary>
    Private Sub Frm_reparcardremain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to the date-range layout used by mode 1 and resets every input to its
    ''' starting value. It runs on load, on F4 and from the Clear toolbar item.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        ' Both ends of the date range start at the current date and time; PrintData passes these
        ' DateTime values to myModule.SeekDate when it builds its queries.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        ' Setting Checked in code changes the selection without raising RadioButton1.Click, so the
        ' layout lines in this method have to do what that handler would otherwise do.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ' Index 0 of ComboArtype is the choice under which PrintData adds no Artype condition,
        ' while ComboCardstatus only drops its condition at index 7, so after a reset the
        ' card-status filter taken from item 0 is active. Both combos need at least one item or
        ' these assignments throw.
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        ComboChk.Visible = False
        TxtItem.Visible = False
        ' ComboChk index 2 is the equality test of the item-count report, and TxtItem 0 is the
        ' value it compares against; both stay hidden until mode 5 is chosen, and ComboChk needs
        ' at least three items for this assignment.
        ComboChk.SelectedIndex = 2
        TxtItem.Value = 0
    End Sub
    ''' <summary>
    ''' Opens the person lookup in mode 2 or the zone lookup in mode 3, then hands
    ''' myModule.myFormParameterStrA to ShowData. The button is only made visible in those two
    ''' modes; in any other mode neither block runs and nothing happens.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim pForm1 As Frm_seekpersoncode
        Dim pForm2 As Frm_seekzonecode
        ' ShowDialog is modal, so the shared parameter is read only after the lookup window has
        ' closed and had its chance to set it.
        If RadioButton2.Checked = True Then
            pForm1 = New Frm_seekpersoncode
            pForm1.Location = New Point(159, 101)
            pForm1.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
        End If
        If RadioButton3.Checked = True Then
            pForm2 = New Frm_seekzonecode
            pForm2.Location = New Point(159, 101)
            pForm2.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in Personcode or Zonecode, depending on the checked radio button. On a
    ''' match TxtCode1 is overwritten with the stored code and mDes with its name or description;
    ''' when no row matches, TxtCode1 keeps its text and mDes ends empty. Failures are shown in a
    ''' message box and the shared connection is closed.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim OleDbCommand As New OleDb.OleDbCommand
        Dim OleDbDataReader As OleDb.OleDbDataReader
        Dim sqlSelect As String
        Try
            ' An empty code returns before the connection is touched or mDes is cleared, so an
            ' empty lookup result leaves the form exactly as it was.
            If SeekCode.Length = 0 Then Exit Sub
            With myModule.myConn
                ' The shared connection is closed if open and reopened with myStrConn; each
                ' database method here repeats this so it starts from a freshly opened connection
                ' whatever the previous caller left behind.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            ' Cleared before either lookup, so a code that is not found cannot keep the
            ' description of an earlier search.
            mDes = ""
            If RadioButton2.Checked = True Then
                sqlSelect = "Select * From Personcode Where Personcode=?"
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Parameters.Clear()
                    ' OleDb binds parameters by their position against the question marks, not by
                    ' name, so the name given here is only a label and the order of AddWithValue
                    ' calls is what matters.
                    .Parameters.AddWithValue("@Personcode", SeekCode)
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                ' Read is called once and HasRows tested afterwards, so only the first matching
                ' row is ever used and additional rows with the same code are ignored.
                OleDbDataReader.Read()
                If OleDbDataReader.HasRows = True Then
                    TxtCode1.Text = OleDbDataReader.Item("Personcode")
                    ' Appending an empty string turns a DBNull name into an empty string, so the
                    ' comparison treats null and blank names alike and avoids a cast error on
                    ' DBNull.
                    If OleDbDataReader.Item("Personname") & "" <> "" Then
                        mDes = OleDbDataReader.Item("Personname")
                    Else : mDes = ""
                    End If
                End If
                OleDbDataReader.Close()
            End If
            If RadioButton3.Checked = True Then
                ' Same lookup as the person branch, this time against Zonecode, filling mDes from
                ' Zonedes.
                sqlSelect = "Select * From Zonecode Where Zonecode=?"
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Zonecode", SeekCode)
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                OleDbDataReader.Read()
                If OleDbDataReader.HasRows = True Then
                    TxtCode1.Text = OleDbDataReader.Item("Zonecode")
                    If OleDbDataReader.Item("Zonedes") & "" <> "" Then
                        mDes = OleDbDataReader.Item("Zonedes")
                    Else : mDes = ""
                    End If
                End If
                OleDbDataReader.Close()
            End If
            ' The connection is closed on success as well as in the Catch block, so no lookup
            ' leaves it open for the next method.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Builds and shows the report for the checked mode. Each mode fills a placeholder query to get
    ''' a DataTable with the report's column names, queries View_arcard, binds the result to
    ''' GridControl and reads it through GridView's focused row, runs extra lookups per contract,
    ''' and appends hand-built rows. The template is then loaded from myReportPath, compiled, given
    ''' header variables and shown with the dataset; an empty table produces a message instead.
    ''' Errors go to a message box, and Finally restores the cursor and closes the connection.
    ''' </summary>
    Private Sub PrintData()
        Dim myReport As Stimulsoft.Report.StiReport
        Dim OleDbCommand As OleDb.OleDbCommand
        Dim OleDbDataReader As OleDb.OleDbDataReader
        Dim sqlSelect As String
        Dim StiDataSet As DataSet
        Dim GridDataSet As DataSet
        Dim TableSource As String
        Dim ReadReportPath As String
        Dim OleDbDataAdapter As OleDb.OleDbDataAdapter
        Dim OleDbDataAdapter1 As OleDb.OleDbDataAdapter
        Dim ArTable As DataTable
        Dim ArRow As DataRow
        Dim mContractnos() As String
        Dim mPaymoney1 As Decimal
        Dim mDepositmoneys As Decimal
        Dim mServicemoneys As Decimal
        Dim mFiletypes As String
        Dim mLastitem As Decimal
        Dim mLoanitem As Integer
        Dim mMaxitem As Integer
        Dim mLastdate As Date
        Dim mArname As String
        Try
            ' Without print rights the method returns before the cursor changes or the connection
            ' is opened.
            If mCanprint = False Then Exit Sub
            myReport = New Stimulsoft.Report.StiReport
            OleDbCommand = New OleDb.OleDbCommand
            ' The Finally block puts the cursor back to Default, and Finally also runs on the
            ' early Exit Sub paths, so the wait cursor is cleared on every way out.
            Cursor.Current = Cursors.WaitCursor
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            ' Mode 1: one report row per contract that has a Dateline inside the chosen range,
            ' carrying its unpaid item count, payments, fines, open service charges and remaining
            ' deposits.
            If RadioButton1.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbydateline.mrt"
                ' -------------------------------------------------------------------------------------------------------
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                ' The Where clause names a contract 'Blank' so that Fill yields a table with the
                ' aliased column names the report expects, each typed from its source column:
                ' Adjmoney, Servicemoney, Depositmoney and Totalalls take Paymoney's type and
                ' Artels takes Arname's type. Rows are then added to this table by hand.
                sqlSelect = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, " & _
                            " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, " & _
                            " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes " & _
                            " From View_arcard  Where Contractno='Blank'"
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ' ArTable is the table inside StiDataSet, so rows added to it are exactly what
                ' RegData later passes to the report.
                ArTable = StiDataSet.Tables("View_arcard")
                mArname = ""
                ' Four mutually exclusive conditions pick the contract query: ComboCardstatus
                ' index 7 drops the Cardstatus condition and ComboArtype index 0 drops the Artype
                ' condition, so exactly one block sets sqlSelect. Example: status index 2 with
                ' type index 0 filters on the date range and status only.
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    ' Only the first character of the combo's text is compared with the column, so
                    ' every item's text has to begin with its one-character code.
                    sqlSelect = sqlSelect & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' Grouping by Contractno lists each contract once, in contract order, and that
                    ' order becomes the order of rows in the report table.
                    sqlSelect = sqlSelect & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & " Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                    sqlSelect = sqlSelect & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' And "
                    sqlSelect = sqlSelect & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " Group By Contractno Order By Contractno "
                End If
                ' The same command object is reused for every query in this method; only
                ' CommandText and Connection change, and no parameters are ever added to it here.
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                ' Room for indexes 0 to 10000 is allocated first; the array only grows when a
                ' contract number would land past the current upper bound.
                ReDim mContractnos(10000)
                i = 0
                Do While OleDbDataReader.Read
                    ' Growth doubles the index: when i reaches 10001 the array is redimensioned
                    ' with upper bound 20002 and the numbers already read are preserved, so the
                    ' loop never writes outside the array.
                    If i > UBound(mContractnos) Then ReDim Preserve mContractnos(i * 2)
                    mContractnos(i) = OleDbDataReader.Item("Contractno")
                    i = i + 1
                Loop
                ' The whole contract list is read and its reader closed before the per-contract
                ' queries start, because those queries execute on the same connection and a
                ' connection serves one open data reader at a time.
                OleDbDataReader.Close()
                ' One pass per collected contract number, in the order the grouped query returned
                ' them.
                For ix As Integer = 0 To i - 1


                    ' Payment and fine totals start at zero for every contract; CalAdj adds onto
                    ' mTotalAdjmoney, so without this reset one contract's fines would carry into
                    ' the next.
                    mTotalAdjmoney = 0
                    mPaymoney1 = 0
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        ' The lower bound is myDatebegin rather than Txtdaybegin, so once a
                        ' contract has qualified through the chosen range, all its unpaid (Status
                        ' 'N') items up to the end date are read, sorted by Item so fines are
                        ' applied in installment order.
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    ' Binding the detail rows to GridControl turns GridView into the cursor for
                    ' the steps below; values are read from the focused row, so every MoveFirst,
                    ' MoveLast and MoveNext call changes what GetFocusedRowCellValue returns.
                    OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                    GridDataSet = New DataSet
                    OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                    GridControl.DataSource = GridDataSet.Tables("View_arcard")
                    ' A new row is created for every contract but only added to ArTable inside the
                    ' RowCount test; when the detail query returns nothing the row is simply
                    ' discarded and the contract does not appear.
                    ArRow = ArTable.NewRow
                    If GridView.RowCount > 0 Then
                        ' Focusing the last row makes the header fields (Dateline, contract,
                        ' names, type, Finetype and IDCard) come from the highest unpaid item of
                        ' the contract.
                        GridView.MoveLast()
                        ArRow("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mArname = GridView.GetFocusedRowCellValue("Contractno")
                        ArRow("Contractnos") = mArname
                        ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        ' The last row's Finetype selects the fine formula CalAdj applies to every
                        ' row of this contract.
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        ' The phone number comes from Arhistory by the row's IDCard; only the
                        ' first matching row is read, and no match leaves Artels empty.
                        sqlSelect = "Select  *  From Arhistory "
                        sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            ArRow("Artels") = OleDbDataReader.Item("Artel")
                        Else : ArRow("Artels") = ""
                        End If
                        OleDbDataReader.Close()
                        ' Rows are visited in Item order. Each pass overwrites Itemremain,
                        ' Paymoneys and Adjmoney in the same ArRow, so after the loop they hold
                        ' the count, total and fine for the whole contract.
                        GridView.MoveFirst()
                        For ib As Integer = 0 To GridView.RowCount - 1
                            ' Example: three unpaid rows of 500 each leave Itemremain = 3 and
                            ' Paymoneys = 1500 after the loop.
                            mItem = ib + 1
                            ArRow("Itemremain") = mItem
                            mPaymoney1 = mPaymoney1 + GridView.GetFocusedRowCellValue("Paymoney")
                            ArRow("Paymoneys") = mPaymoney1
                            ' CalAdj reads Dateline and Paymoney from the focused row, so it has
                            ' to run before MoveNext; it changes mTotalAdjmoney, which is copied
                            ' into Adjmoney on each pass.
                            Call CalAdj(Txtdayend.DateTime)
                            ArRow("Adjmoney") = mTotalAdjmoney
                            GridView.MoveNext()
                        Next
                        ' Total of the contract's open service charges. An aggregate without Group
                        ' By returns one row even when nothing matches, with a NULL sum, which the
                        ' DBNull test turns into 0.
                        sqlSelect = "Select  Sum(Total) As Totals From View_service "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Totals")) = False Then
                                mServicemoneys = OleDbDataReader.Item("Totals")
                            Else : mServicemoneys = 0
                            End If
                            ArRow("Servicemoney") = mServicemoneys
                        Else
                            ArRow("Servicemoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ' -------------------------------------------------------------------------------------------------------
                        sqlSelect = "Select  Sum(Depositremain) As Depositremains From Depositdetail "
                        ' Remaining deposits are summed the same way and subtracted in the grand
                        ' total below; a NULL sum becomes 0.
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Depositremains")) = False Then
                                mDepositmoneys = OleDbDataReader.Item("Depositremains")
                            Else : mDepositmoneys = 0
                            End If
                            ArRow("Depositmoney") = mDepositmoneys
                        Else
                            ArRow("Depositmoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ' Grand total: payments plus fines plus services minus deposits. Example:
                        ' 1500 + 40.40 + 200 - 100 = 1640.40.
                        ArRow("Totalalls") = mPaymoney1 + mTotalAdjmoney + mServicemoneys - mDepositmoneys
                        ' The row is added only after every column it needs has been filled, so a
                        ' contract that reaches this point always appears complete in the report.
                        ArTable.Rows.Add(ArRow)
                    End If
                Next ix

                ' TableSource names the table in StiDataSet that the empty-result test after all
                ' modes checks.
                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The template is loaded with VB as its script language and compiled; the header
                ' variables below are then assigned through the compiled report's indexer.
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' The header repeats the date range, card status and type exactly as the controls
                ' display them.
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text

            End If
            ' Mode 2: same processing as mode 1, with both the contract list and each contract's
            ' detail rows limited to the Personcode in TxtCode1.
            If RadioButton2.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyperson.mrt"
                ' -------------------------------------------------------------------------------------------------------
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                sqlSelect = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, " & _
                            " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, " & _
                            " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes " & _
                            " From View_arcard  Where Contractno='Blank'"
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ArTable = StiDataSet.Tables("View_arcard")
                mArname = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' Single quotes in the typed code are doubled so the value stays one SQL
                    ' string literal.
                    sqlSelect = sqlSelect & " And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & "  And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                ReDim mContractnos(10000)
                i = 0
                Do While OleDbDataReader.Read
                    If i > UBound(mContractnos) Then ReDim Preserve mContractnos(i * 2)
                    mContractnos(i) = OleDbDataReader.Item("Contractno")
                    i = i + 1
                Loop
                OleDbDataReader.Close()
                ' Per-contract work is identical to mode 1; only the extra Personcode condition in
                ' the detail query differs.
                For ix As Integer = 0 To i - 1


                    mTotalAdjmoney = 0
                    mPaymoney1 = 0
                    ' The two conditions appear in the opposite order from mode 1 but pick the
                    ' same four cases.
                    If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Personcode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                    GridDataSet = New DataSet
                    OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                    GridControl.DataSource = GridDataSet.Tables("View_arcard")
                    ArRow = ArTable.NewRow
                    If GridView.RowCount > 0 Then
                        GridView.MoveLast()
                        ArRow("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mArname = GridView.GetFocusedRowCellValue("Contractno")
                        ArRow("Contractnos") = mArname
                        ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        sqlSelect = "Select  *  From Arhistory "
                        sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            ArRow("Artels") = OleDbDataReader.Item("Artel")
                        Else : ArRow("Artels") = ""
                        End If
                        OleDbDataReader.Close()
                        GridView.MoveFirst()
                        For ib As Integer = 0 To GridView.RowCount - 1
                            mItem = ib + 1
                            ArRow("Itemremain") = mItem
                            mPaymoney1 = mPaymoney1 + GridView.GetFocusedRowCellValue("Paymoney")
                            ArRow("Paymoneys") = mPaymoney1
                            Call CalAdj(Txtdayend.DateTime)
                            ArRow("Adjmoney") = mTotalAdjmoney
                            GridView.MoveNext()
                        Next
                        sqlSelect = "Select  Sum(Total) As Totals From View_service "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Totals")) = False Then
                                mServicemoneys = OleDbDataReader.Item("Totals")
                            Else : mServicemoneys = 0
                            End If
                            ArRow("Servicemoney") = mServicemoneys
                        Else
                            ArRow("Servicemoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ' -------------------------------------------------------------------------------------------------------
                        sqlSelect = "Select  Sum(Depositremain) As Depositremains From Depositdetail "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Depositremains")) = False Then
                                mDepositmoneys = OleDbDataReader.Item("Depositremains")
                            Else : mDepositmoneys = 0
                            End If
                            ArRow("Depositmoney") = mDepositmoneys
                        Else
                            ArRow("Depositmoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ArRow("Totalalls") = mPaymoney1 + mTotalAdjmoney + mServicemoneys - mDepositmoneys
                        ArTable.Rows.Add(ArRow)
                    End If
                Next ix

                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' mDes from the last ShowData call is appended so the header shows the collector's
                ' name next to the code.
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text & " รหัสพนักงาน : " & TxtCode1.Text & " ชื่อ : " & mDes

            End If
            ' Mode 3: same processing as mode 2, with Zonecode in place of Personcode for both the
            ' contract list and the detail rows.
            If RadioButton3.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyzone.mrt"
                ' -------------------------------------------------------------------------------------------------------
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                sqlSelect = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, " & _
                            " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, " & _
                            " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes " & _
                            " From View_arcard  Where Contractno='Blank'"
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ArTable = StiDataSet.Tables("View_arcard")
                mArname = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' The zone code is filtered against the typed text with quotes doubled, just
                    ' as the person code is in mode 2.
                    sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno From View_arcard "
                    sqlSelect = sqlSelect & "Where Dateline Between" & myModule.SeekDate(Txtdaybegin.DateTime) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " And "
                    sqlSelect = sqlSelect & "Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & "Group By Contractno Order By Contractno "
                End If
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                ReDim mContractnos(10000)
                i = 0
                Do While OleDbDataReader.Read
                    If i > UBound(mContractnos) Then ReDim Preserve mContractnos(i * 2)
                    mContractnos(i) = OleDbDataReader.Item("Contractno")
                    i = i + 1
                Loop
                OleDbDataReader.Close()

                For ix As Integer = 0 To i - 1

                    mTotalAdjmoney = 0
                    mPaymoney1 = 0
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        sqlSelect = "Select  *  From View_arcard "
                        sqlSelect = sqlSelect & " Where Dateline Between" & myModule.SeekDate(myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                        sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        sqlSelect = sqlSelect & " And Contractno ='" & mContractnos(ix) & "' "
                        sqlSelect = sqlSelect & "  And Zonecode ='" & Replace(TxtCode1.Text, "'", "''") & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        sqlSelect = sqlSelect & " Order By Item "
                    End If
                    OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                    GridDataSet = New DataSet
                    OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                    GridControl.DataSource = GridDataSet.Tables("View_arcard")
                    ArRow = ArTable.NewRow
                    If GridView.RowCount > 0 Then
                        GridView.MoveLast()
                        ArRow("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mArname = GridView.GetFocusedRowCellValue("Contractno")
                        ArRow("Contractnos") = mArname
                        ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        sqlSelect = "Select  *  From Arhistory "
                        sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            ArRow("Artels") = OleDbDataReader.Item("Artel")
                        Else : ArRow("Artels") = ""
                        End If
                        OleDbDataReader.Close()
                        GridView.MoveFirst()
                        For ib As Integer = 0 To GridView.RowCount - 1
                            mItem = ib + 1
                            ArRow("Itemremain") = mItem
                            mPaymoney1 = mPaymoney1 + GridView.GetFocusedRowCellValue("Paymoney")
                            ArRow("Paymoneys") = mPaymoney1
                            Call CalAdj(Txtdayend.DateTime)
                            ArRow("Adjmoney") = mTotalAdjmoney
                            GridView.MoveNext()
                        Next
                        sqlSelect = "Select  Sum(Total) As Totals From View_service "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Totals")) = False Then
                                mServicemoneys = OleDbDataReader.Item("Totals")
                            Else : mServicemoneys = 0
                            End If
                            ArRow("Servicemoney") = mServicemoneys
                        Else
                            ArRow("Servicemoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ' -------------------------------------------------------------------------------------------------------
                        sqlSelect = "Select  Sum(Depositremain) As Depositremains From Depositdetail "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='N' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Depositremains")) = False Then
                                mDepositmoneys = OleDbDataReader.Item("Depositremains")
                            Else : mDepositmoneys = 0
                            End If
                            ArRow("Depositmoney") = mDepositmoneys
                        Else
                            ArRow("Depositmoney") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ArRow("Totalalls") = mPaymoney1 + mTotalAdjmoney + mServicemoneys - mDepositmoneys
                        ArTable.Rows.Add(ArRow)
                    End If
                Next ix

                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' The zone description from mDes is appended to the header next to the zone code.
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text & " รหัสเขต : " & TxtCode1.Text & " รายละเอียด : " & mDes
            End If
            ' Mode 4: one row per contract summarising its unpaid items with a Dateline from
            ' myModule.myDatebegin up to Txtdaybegin, plus the last paid item and its date.
            ' Txtdaybegin acts as the end of the period here, and Txtdayend is hidden in this
            ' mode.
            If RadioButton4.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyall.mrt"
                ' -------------------------------------------------------------------------------------------------------
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                ' The placeholder for this mode has a different layout from modes 1 to 3: payday,
                ' item count, last paid item and last payment date instead of fines and balances.
                sqlSelect = " Select Contractno As Contractnos , Arname As Arnames, Arname As Artels, Payday As Payday, Artype As Artypes, " & _
                            " Item As Itemremain, Paymoney As Paymoneys, Item As Item, Dateline As Lastdaypay  " & _
                            " From View_arcard  Where Contractno='Blank'"
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ArTable = StiDataSet.Tables("View_arcard")
                mArname = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    ' Grouping by the contract and its descriptive columns with Sum(Paymoney) and
                    ' Count(Item) gives each contract's unpaid total and item count in one query;
                    ' a contract whose rows differ in name or payday would appear once per
                    ' combination.
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdaybegin.DateTime) & " "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdaybegin.DateTime) & " "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdaybegin.DateTime) & " "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdaybegin.DateTime) & " "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                GridDataSet = New DataSet
                OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                GridControl.DataSource = GridDataSet.Tables("View_arcard")
                ' Each grouped row becomes one report row; no fines are calculated in this mode,
                ' so CalAdj is not called.
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()
                    For ib As Integer = 0 To GridView.RowCount - 1
                        ArRow = ArTable.NewRow
                        mArname = GridView.GetFocusedRowCellValue("Contractno")
                        ArRow("Contractnos") = mArname
                        ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        sqlSelect = "Select  *  From Arhistory "
                        sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            ArRow("Artels") = OleDbDataReader.Item("Artel")
                        Else : ArRow("Artels") = ""
                        End If
                        OleDbDataReader.Close()
                        ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        ArRow("Payday") = GridView.GetFocusedRowCellValue("Payday")
                        ' A NULL count or sum is written as 0 rather than left as DBNull.
                        If IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = False Then
                            ArRow("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                        Else : ArRow("Itemremain") = 0
                        End If
                        If IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = False Then
                            ArRow("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                        Else : ArRow("Paymoneys") = 0
                        End If
                        ' Highest item already paid (Status 'Y'); with no paid items Max returns
                        ' NULL and mLastitem becomes 0.
                        sqlSelect = "Select  Max(Item) As Items From View_arcard "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='Y' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                mLastitem = OleDbDataReader.Item("Items")
                            Else : mLastitem = 0
                            End If
                            ArRow("Item") = mLastitem
                        Else
                        End If
                        OleDbDataReader.Close()
                        ' -------------------------------------------------------------------------------------------------------
                        sqlSelect = "Select  Dateline From View_arcard "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        ' The last paid item number is written into the SQL text as a number; when
                        ' no paid row matches it, Lastdaypay is left unset for this contract.
                        sqlSelect = sqlSelect & " And Item =" & mLastitem & " "
                        sqlSelect = sqlSelect & " And Status ='Y' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Dateline")) = False Then
                                ' A null Dateline on the matched row is replaced by the current
                                ' date.
                                mLastdate = OleDbDataReader.Item("Dateline")
                            Else : mLastdate = Date.Now
                            End If
                            ArRow("Lastdaypay") = mLastdate
                        Else
                        End If
                        OleDbDataReader.Close()
                        ' GridView.MoveNext follows so the next grouped row is focused before the
                        ' loop repeats.
                        ArTable.Rows.Add(ArRow)
                        GridView.MoveNext()
                    Next
                End If


                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = "นับตั้งแต่วันที่ : " & Txtdaybegin.Text & "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text
            End If
            ' Mode 5: like mode 4 but counted up to Txtdayend, and a contract is kept only when
            ' its unpaid item count passes the ComboChk comparison against TxtItem.
            If RadioButton5.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyitem.mrt"
                ' -------------------------------------------------------------------------------------------------------
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                sqlSelect = " Select Contractno As Contractnos , Arname As Arnames, Arname As Artels, Payday As Payday, Artype As Artypes, " & _
                            " Item As Itemremain, Paymoney As Paymoneys, Item As Item, Dateline As Lastdaypay  " & _
                            " From View_arcard  Where Contractno='Blank'"
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ArTable = StiDataSet.Tables("View_arcard")
                ' TxtItem's value is stored as text and compared with the grid's count below
                ' through Visual Basic's late-bound comparison.
                mFiletypes = TxtItem.Value
                mArname = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    ' Unlike mode 4, the period here ends at Txtdayend, the date control shown in
                    ' this mode.
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    sqlSelect = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    sqlSelect = sqlSelect & "  From View_arcard Where Dateline Between" & myModule.SeekDate(myModule.myDatebegin) & " And " & myModule.SeekDate(Txtdayend.DateTime) & " "
                    sqlSelect = sqlSelect & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Status ='N' "
                    sqlSelect = sqlSelect & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                GridDataSet = New DataSet
                OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                GridControl.DataSource = GridDataSet.Tables("View_arcard")
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()
                    For ib As Integer = 0 To GridView.RowCount - 1
                        ArRow = ArTable.NewRow
                        ' ComboChk index 0 keeps contracts with fewer unpaid items than TxtItem;
                        ' with TxtItem = 3, counts 1 and 2 qualify and 3 does not.
                        If ComboChk.SelectedIndex = 0 Then
                            If GridView.GetFocusedRowCellValue("Itemremain") < mFiletypes Then
                                mArname = GridView.GetFocusedRowCellValue("Contractno")
                                ArRow("Contractnos") = mArname
                                ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                                sqlSelect = "Select  *  From Arhistory "
                                sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    ArRow("Artels") = OleDbDataReader.Item("Artel")
                                Else : ArRow("Artels") = ""
                                End If
                                OleDbDataReader.Close()
                                ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                ArRow("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = False Then
                                    ArRow("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else : ArRow("Itemremain") = 0
                                End If
                                If IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = False Then
                                    ArRow("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else : ArRow("Paymoneys") = 0
                                End If
                                sqlSelect = "Select  Max(Item) As Items From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                        mLastitem = OleDbDataReader.Item("Items")
                                    Else : mLastitem = 0
                                    End If
                                    ArRow("Item") = mLastitem
                                Else
                                End If
                                OleDbDataReader.Close()
                                ' -------------------------------------------------------------------------------------------------------
                                sqlSelect = "Select  Dateline From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Item=" & mLastitem & " "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Dateline")) = False Then
                                        mLastdate = OleDbDataReader.Item("Dateline")
                                    Else : mLastdate = Date.Now
                                    End If
                                    ArRow("Lastdaypay") = mLastdate
                                Else
                                End If
                                OleDbDataReader.Close()
                                ArTable.Rows.Add(ArRow)
                            End If
                        End If

                        ' Index 1 keeps counts above TxtItem; with TxtItem = 3, a contract
                        ' qualifies from 4 unpaid items upward.
                        If ComboChk.SelectedIndex = 1 Then
                            If GridView.GetFocusedRowCellValue("Itemremain") > mFiletypes Then
                                mArname = GridView.GetFocusedRowCellValue("Contractno")
                                ArRow("Contractnos") = mArname
                                ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                                sqlSelect = "Select  *  From Arhistory "
                                sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    ArRow("Artels") = OleDbDataReader.Item("Artel")
                                Else : ArRow("Artels") = ""
                                End If
                                OleDbDataReader.Close()
                                ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                ArRow("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = False Then
                                    ArRow("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else : ArRow("Itemremain") = 0
                                End If
                                If IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = False Then
                                    ArRow("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else : ArRow("Paymoneys") = 0
                                End If
                                sqlSelect = "Select  Max(Item) As Items From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                        mLastitem = OleDbDataReader.Item("Items")
                                    Else : mLastitem = 0
                                    End If
                                    ArRow("Item") = mLastitem
                                Else
                                End If
                                OleDbDataReader.Close()
                                ' -------------------------------------------------------------------------------------------------------
                                sqlSelect = "Select  Dateline From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Item =" & mLastitem & " "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Dateline")) = False Then
                                        mLastdate = OleDbDataReader.Item("Dateline")
                                    Else : mLastdate = Date.Now
                                    End If
                                    ArRow("Lastdaypay") = mLastdate
                                Else
                                End If
                                OleDbDataReader.Close()
                                ArTable.Rows.Add(ArRow)
                            End If
                        End If
                        ' Index 2 keeps only exact matches; with TxtItem = 3, only contracts with
                        ' exactly 3 unpaid items are listed.
                        If ComboChk.SelectedIndex = 2 Then
                            If GridView.GetFocusedRowCellValue("Itemremain") = mFiletypes Then
                                mArname = GridView.GetFocusedRowCellValue("Contractno")
                                ArRow("Contractnos") = mArname
                                ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                                sqlSelect = "Select  *  From Arhistory "
                                sqlSelect = sqlSelect & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    ArRow("Artels") = OleDbDataReader.Item("Artel")
                                Else : ArRow("Artels") = ""
                                End If
                                OleDbDataReader.Close()
                                ArRow("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                ArRow("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = False Then
                                    ArRow("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else : ArRow("Itemremain") = 0
                                End If
                                If IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = False Then
                                    ArRow("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else : ArRow("Paymoneys") = 0
                                End If
                                sqlSelect = "Select  Max(Item) As Items From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                        mLastitem = OleDbDataReader.Item("Items")
                                    Else : mLastitem = 0
                                    End If
                                    ArRow("Item") = mLastitem
                                Else
                                End If
                                OleDbDataReader.Close()
                                ' -------------------------------------------------------------------------------------------------------
                                sqlSelect = "Select  Dateline From View_arcard "
                                sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                                sqlSelect = sqlSelect & " And Item =" & mLastitem & " "
                                sqlSelect = sqlSelect & " And Status ='Y' "
                                With OleDbCommand
                                    .CommandType = CommandType.Text
                                    .CommandText = sqlSelect
                                    .Connection = myModule.myConn
                                    OleDbDataReader = .ExecuteReader
                                End With
                                OleDbDataReader.Read()
                                If OleDbDataReader.HasRows = True Then
                                    If IsDBNull(OleDbDataReader.Item("Dateline")) = False Then
                                        mLastdate = OleDbDataReader.Item("Dateline")
                                    Else : mLastdate = Date.Now
                                    End If
                                    ArRow("Lastdaypay") = mLastdate
                                Else
                                End If
                                OleDbDataReader.Close()
                                ArTable.Rows.Add(ArRow)
                            End If
                        End If
                        ' MoveNext sits outside the three branches so the grid advances for every
                        ' contract, whether or not it matched, and the loop count stays equal to
                        ' the grid's row count.
                        GridView.MoveNext()
                    Next
                End If
                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' The header shows the chosen comparison and number together with the counting
                ' date, status and type.
                myReport("ShowCondition") = "จำนวนงวดคงค้าง : " & ComboChk.Text & " " & TxtItem.Value & " นับตั้งแต่วันที่ : " & Txtdayend.Text & "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text
            End If

            ' Mode 6: no date range. For each contract passing the status and type filters it
            ' reports the remaining loan, interest, tax and total as of the last paid item, or the
            ' contract's original amounts when nothing has been paid.
            If RadioButton6.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyloan.mrt"
                ' -------------------------------------------------------------------------------------------------------
                ' -------------------------------------------------------------------------------------------------------
                sqlSelect = " Select Contractno As Contractnos , Arname As Arnames,Days As Dayss, Payday As Payday, " & _
                            " Item As Item, Daypay As Daypay, Loan_remain As Loan_remains,Interres_remain As Interres_remains, " & _
                            " Tax_remain As Tax_remains, All_remain As All_remains, Artype As Artype " & _
                            " From View_arcard  Where Contractno='Blank'"
                ' This mode runs on the connection opened at the start of the method and does not
                ' reopen it.
                OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                StiDataSet = New DataSet
                OleDbDataAdapter.Fill(StiDataSet, "View_arcard")
                ArTable = StiDataSet.Tables("View_arcard")
                ' With ComboCardstatus at index 7 and ComboArtype at index 0, the query has no
                ' Where clause and every contract in the view is listed.
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    sqlSelect = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    sqlSelect = sqlSelect & "  From View_arcard "
                    sqlSelect = sqlSelect & " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    sqlSelect = sqlSelect & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sqlSelect = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    sqlSelect = sqlSelect & "  From View_arcard "
                    sqlSelect = sqlSelect & " Where Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    sqlSelect = sqlSelect & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sqlSelect = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    sqlSelect = sqlSelect & "  From View_arcard "
                    sqlSelect = sqlSelect & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    sqlSelect = sqlSelect & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sqlSelect = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    sqlSelect = sqlSelect & "  From View_arcard "
                    sqlSelect = sqlSelect & " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sqlSelect = sqlSelect & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    sqlSelect = sqlSelect & " Order By Contractno"
                End If
                OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
                GridDataSet = New DataSet
                OleDbDataAdapter1.Fill(GridDataSet, "View_arcard")
                GridControl.DataSource = GridDataSet.Tables("View_arcard")
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()
                    ' Each grouped contract gets exactly one report row, added at the end of the
                    ' pass whether or not balances were found.
                    For ix1 As Integer = 0 To GridView.RowCount - 1
                        ArRow = ArTable.NewRow
                        mArname = GridView.GetFocusedRowCellValue("Contractno")
                        ArRow("Contractnos") = mArname
                        ArRow("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        ArRow("Dayss") = GridView.GetFocusedRowCellValue("Days")
                        ArRow("Artype") = GridView.GetFocusedRowCellValue("Artype")
                        ArRow("Payday") = GridView.GetFocusedRowCellValue("Payday")
                        ' Last paid item number for the contract; a NULL maximum, when nothing is
                        ' paid yet, becomes 0.
                        sqlSelect = "Select  Max(Item) As Items "
                        sqlSelect = sqlSelect & " From View_arcard "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And Status ='Y' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                mLoanitem = OleDbDataReader.Item("Items")
                            Else
                                mLoanitem = 0
                            End If
                            ArRow("Item") = mLoanitem
                        Else
                            ArRow("Item") = 0.0
                        End If
                        OleDbDataReader.Close()
                        ' -------------------------------------------------------------------------------------------------------
                        sqlSelect = "Select  Daypay,Loan_remain,Interres_remain,Tax_remain,All_remain "
                        sqlSelect = sqlSelect & " From View_arcard "
                        ' Remaining balances are taken from the row of that last paid item.
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        sqlSelect = sqlSelect & " And  Item =" & mLoanitem & " "
                        sqlSelect = sqlSelect & " And Status ='Y' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            ' Balances are copied as read, so a NULL in the view stays DBNull in
                            ' the report row.
                            ArRow("Daypay") = OleDbDataReader.Item("Daypay")
                            ArRow("Loan_remains") = OleDbDataReader.Item("Loan_remain")
                            ArRow("Interres_remains") = OleDbDataReader.Item("Interres_remain")
                            ArRow("Tax_remains") = OleDbDataReader.Item("Tax_remain")
                            ArRow("All_remains") = OleDbDataReader.Item("All_remain")
                        Else
                            ' With no paid row to read, the reader is closed before the fallback
                            ' query runs on the same connection; the Close after this If then
                            ' closes whichever reader is open.
                            OleDbDataReader.Close()
                            ' The fallback has no Item or Status condition, so it reads the first
                            ' View_arcard row returned for the contract and reports its Loan,
                            ' Interesting, Vat and Totalall as the remaining amounts.
                            sqlSelect = "Select  Daypay,Loan,Interesting,Vat,Totalall "
                            sqlSelect = sqlSelect & " From View_arcard "
                            sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                            With OleDbCommand
                                .CommandType = CommandType.Text
                                .CommandText = sqlSelect
                                .Connection = myModule.myConn
                                OleDbDataReader = .ExecuteReader
                            End With
                            OleDbDataReader.Read()
                            If OleDbDataReader.HasRows = True Then
                                If IsDBNull(OleDbDataReader.Item("Daypay")) = False Then
                                    ' Daypay is stored as text and only when not null, so a null
                                    ' value leaves the column unset.
                                    ArRow("Daypay") = OleDbDataReader.Item("Daypay").ToString
                                End If
                                ArRow("Loan_remains") = OleDbDataReader.Item("Loan")
                                ArRow("Interres_remains") = OleDbDataReader.Item("Interesting")
                                ArRow("Tax_remains") = OleDbDataReader.Item("Vat")
                                ArRow("All_remains") = OleDbDataReader.Item("Totalall")
                            Else
                                ' With no row at all the balances are zero and Daypay stays unset.
                                ArRow("Loan_remains") = 0.0
                                ArRow("Interres_remains") = 0.0
                                ArRow("Tax_remains") = 0.0
                                ArRow("All_remains") = 0.0
                            End If
                        End If
                        OleDbDataReader.Close()
                        sqlSelect = "Select  Max(Item) As Items "
                        sqlSelect = sqlSelect & " From View_arcard "
                        sqlSelect = sqlSelect & " Where Contractno ='" & mArname & "' "
                        With OleDbCommand
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myModule.myConn
                            OleDbDataReader = .ExecuteReader
                        End With
                        OleDbDataReader.Read()
                        If OleDbDataReader.HasRows = True Then
                            If IsDBNull(OleDbDataReader.Item("Items")) = False Then
                                mMaxitem = OleDbDataReader.Item("Items")
                            Else
                                mMaxitem = 0
                            End If
                        Else
                            mMaxitem = 0
                        End If
                        OleDbDataReader.Close()

                        ' GridView.MoveNext follows so the next contract is focused before the
                        ' loop repeats.
                        ArTable.Rows.Add(ArRow)
                        GridView.MoveNext()
                    Next

                End If
                TableSource = "View_arcard"
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(ReadReportPath)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = " สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text
            End If

            ' Whichever mode ran, an empty result table produces an information message and the
            ' report is not shown.
            If StiDataSet.Tables(TableSource).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' RegData hands the whole dataset to the report, which locates the rows through the
            ' View_arcard table name.
            myReport.RegData(StiDataSet)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            ' Finally runs after the normal path, after the early return for no data and after the
            ' Catch, so the cursor is reset and the connection closed every time.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates mTotalAdjmoney for GridView's focused row using the formula picked by mCardFinetype,
    ''' reading the rate from Fineformula. PrintData calls it once per unpaid row in Item order
    ''' after zeroing the total per contract. Formula 1 compounds on the running total; formulas 2
    ''' to 4 overwrite it with a value based on mItem. A row not more than myDayadj days late adds
    ''' nothing under formula 1 and leaves the total unchanged under the others. Errors are shown in
    ''' a message box.
    ''' </summary>
    Private Sub CalAdj(ByVal ChkDate As Date)
        Dim OleDbCommand As New OleDb.OleDbCommand
        Dim OleDbDataReader As OleDb.OleDbDataReader
        Dim sqlselect As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' DateDiff with DayOfYear counts whole days, so a row due 10 days before ChkDate gives
            ' mDateQuan = 10 and a row due after ChkDate gives a negative number.
            mDateQuan = DateDiff(DateInterval.DayOfYear, GridView.GetFocusedRowCellValue("Dateline"), ChkDate)
            '--------------------------------------------------------------------------------------
            If mCardFinetype = "1" Then
                ' Only the first Fineformula row is read; with no row the rate becomes 0, so
                ' formula 1 adds nothing for late rows and formula 2 sets the total to 0 once a
                ' row is late.
                sqlselect = "Select  Finetype1  From Fineformula "
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlselect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                OleDbDataReader.Read()
                If OleDbDataReader.HasRows = True Then
                    mFinetype = OleDbDataReader.Item("Finetype1")
                Else : mFinetype = 0
                End If
                OleDbDataReader.Close()
                ' Formula 1 example with rate 2 and two late rows of 1000: first (1000 + 0) × 2 /
                ' 100 = 20, total 20; second (1000 + 20) × 2 / 100 = 20.40, total 40.40.
                If mDateQuan > myDayadj Then
                    mAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") + mTotalAdjmoney) * mFinetype / 100
                Else
                    mAdjmoney = 0
                End If
                mTotalAdjmoney = mTotalAdjmoney + mAdjmoney
            End If
            '--------------------------------------------------------------------------------------------------
            If mCardFinetype = "2" Then
                sqlselect = "Select  Finetype2  From Fineformula "
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlselect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                OleDbDataReader.Read()
                If OleDbDataReader.HasRows = True Then
                    mFinetype = OleDbDataReader.Item("Finetype2")
                Else : mFinetype = 0
                End If
                OleDbDataReader.Close()
                If mDateQuan > myDayadj Then
                    ' Formula 2 replaces the total with rate × item position; with rate 50, the
                    ' third late row gives 150 whatever earlier rows produced.
                    mTotalAdjmoney = mFinetype * mItem
                End If
            End If
            '--------------------------------------------------------------------------------------------------
            If mCardFinetype = "3" Then
                sqlselect = "Select  Finetype3  From Fineformula "
                With OleDbCommand
                    .CommandType = CommandType.Text
                    .CommandText = sqlselect
                    .Connection = myModule.myConn
                    OleDbDataReader = .ExecuteReader
                End With
                OleDbDataReader.Read()
                If OleDbDataReader.HasRows = True Then
                    mFinetype = OleDbDataReader.Item("Finetype3")
                Else
                    mFinetype = 0
                End If
                OleDbDataReader.Close()
                If mDateQuan > myDayadj Then
                    ' Formula 3 uses the current row's payment: 1000 × 3 × 2 / 100 = 60 for the
                    ' third row at rate 2, again replacing the earlier total.
                    mTotalAdjmoney = GridView.GetFocusedRowCellValue("Paymoney") * mItem * mFinetype / 100
                End If
            End If
            '--------------------------------------------------------------------------------------------------
            If mCardFinetype = "4" Then
                If mDateQuan > myDayadj Then
                    ' Formula 4 reads no rate and squares the position: a 1000 payment on the
                    ' third late row gives 1000 × 3 × 3 / 100 = 90.
                    mTotalAdjmoney = GridView.GetFocusedRowCellValue("Paymoney") * mItem * mItem / 100
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer on the template of the checked mode, registering every
    ''' View_arcard row so the designer has the view's full column list and real data. Without
    ''' design rights it returns before touching the connection; an empty view gives a message
    ''' instead.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim ReadReportPath As String
        Dim sqlSelect As String
        Dim StiDataSet As DataSet
        Dim TableSource As String
        Dim OleDbDataAdapter As OleDb.OleDbDataAdapter
        Try
            Cursor.Current = Cursors.WaitCursor
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbydateline.mrt"
                ' All six modes register the same unfiltered query; only the template path
                ' differs.
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            If RadioButton2.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyperson.mrt"
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            If RadioButton3.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyzone.mrt"
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            If RadioButton4.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyall.mrt"
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            If RadioButton5.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyitem.mrt"
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            If RadioButton6.Checked = True Then
                ReadReportPath = myModule.myReportPath & "\Rep_arcardremainbyloan.mrt"
                sqlSelect = "Select * From View_arcard Order By Contractno"
            End If
            TableSource = "View_arcard"
            ' The table is filled under the name View_arcard, the name the templates read their
            ' data from.
            OleDbDataAdapter = New OleDb.OleDbDataAdapter(sqlSelect, myConn)
            StiDataSet = New DataSet
            OleDbDataAdapter.Fill(StiDataSet, TableSource)
            If StiDataSet.Tables(TableSource).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            myReport.Compile()
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(ReadReportPath)
            ' The template is registered with the whole view rather than the hand-built tables
            ' PrintData produces.
            myReport.RegData(StiDataSet)
            myReport.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current user's rights for this form from Permission, matching myUserCode and the
    ''' form's Name, and disables the Print and Design toolbar items when those rights are off.
    ''' </summary>
    Private Sub CleckPermission()
        Dim OleDbCommand As New OleDb.OleDbCommand
        Dim OleDbDataReader As OleDb.OleDbDataReader
        Dim sqlSelect As String
        Dim C1 As String = Me.Name
        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            sqlSelect = "Select * From Permission Where Personcode=? "
            ' The user code is a positional parameter while the form name is written into the SQL
            ' text, so renaming the form changes which Formname rows are found.
            sqlSelect = sqlSelect & "And Formname='" & C1 & "'"
            With OleDbCommand
                .CommandType = CommandType.Text
                .CommandText = sqlSelect
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Connection = myModule.myConn
                OleDbDataReader = .ExecuteReader
            End With
            OleDbDataReader.Read()
            ' With no matching row all three flags keep their initial True, giving the user full
            ' rights on this form.
            If OleDbDataReader.HasRows = True Then
                ' The columns are assigned to Boolean fields, so they have to hold values Visual
                ' Basic can convert to True or False, otherwise the Catch reports the failure.
                mCanopen = OleDbDataReader.Item("Canopen")
                mCanprint = OleDbDataReader.Item("Canprint")
                mCandesign = OleDbDataReader.Item("Candesign")
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Mode 1 layout: both dates, type and status visible, with the code box, lookup button and
    ''' item-count controls hidden.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
    End Sub
    ''' <summary>
    ''' Mode 2 adds the code box and lookup button to the date-range layout and clears any earlier
    ''' code, so a zone code cannot carry over into a person report.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสพนักงานเก็บเงิน"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
    End Sub
    ''' <summary>
    ''' Mode 3 uses the same layout as mode 2, for zone codes, and also clears the previous code.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสเขตเก็บเงิน"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
    End Sub
    ''' <summary>
    ''' Mode 4 shows only Txtdaybegin, which PrintData uses as the end of the period counted from
    ''' myModule.myDatebegin.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Text = "นับตั้งแต่วันที่"
        Label2.Text = "นับตั้งแต่วันที่"
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
    End Sub
    ''' <summary>
    ''' Mode 5 hides Txtdaybegin and shows Txtdayend with ComboChk and TxtItem, the inputs PrintData
    ''' reads for the item-count report.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Text = "จำนวนงวดคงค้าง"
        Label2.Text = "นับตั้งแต่วันที่"
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = True
        TxtItem.Visible = True
    End Sub
    ''' <summary>
    ''' Mode 6 reads no dates and no code, so only the type and status combos stay visible.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label2.Text = ""
        Label3.Text = ""
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
    End Sub
End Class
