' Builds and previews stock reports for rows of the Other table, in one of four modes chosen with
' RadioButton1 to RadioButton4: by part code, by brand code, by a serial-number range, or a
' grouped summary. On load the form reads this user's permission row and then resets the criteria,
' and each radio click changes which inputs are shown. PrintData queries the rows, copies them
' into a table with extra name columns, loads the matching .mrt file, compiles it and previews it;
' DesignReport opens the same file in the designer instead. Every database step shares the
' connection myConn, closing and reopening it before use and closing it again when done.
Imports System.Data.OleDb
Public Class Frm_repotherstock
    ''' <summary>
    ''' Permission flags start as True and change only when CleckPermission finds a Permission row
    ''' for this user and form, so a user with no row keeps every right. PrintData checks mCanprint
    ''' and DesignReport checks mCandesign on every call, whether the call comes from the toolbar or
    ''' from a function key.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    '-------------------------------------------------------------------------------
    Private Sub Frm_repotherstock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeekBegin, "ค้นหารหัส")
        ToolTip.SetToolTip(Me.BtnSeekEnd, "ค้นหารหัส")

        ' Permission must be read before the layout is reset. ClearText sets SelectedIndex 0 on
        ' both combo boxes, which throws unless the designer has given each combo at least one
        ' item.
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Turns keys into navigation and commands: Enter and Down send Tab, Up sends Shift+Tab, F4
    ''' clears, F5 prints, F6 designs and F9 closes. The form only sees these keys while a child
    ''' control has focus if KeyPreview is on.
    ''' </summary>
    Private Sub Frm_repotherstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 reach PrintData and DesignReport even when CleckPermission has disabled
            ' the toolbar buttons, so those methods test their permission flags themselves.
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub
    Private Sub Frm_repotherstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab; marking the Enter character handled stops
        ' the focused control from also acting on it.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Puts the form back into the part-code layout and checks RadioButton1. Setting Checked from
    ''' code does not raise RadioButton1_Click, so this method repeats that handler's layout, and
    ''' the two must be kept in step.
    ''' </summary>
    Private Sub ClearText()
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True

        LabelEnd.Visible = True
        LabelEnd.Text = "ชนิดการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboStocktype.Visible = True
        ' The first combo item becomes the default filter. PrintData sends only the first
        ' character of the combo text, so for an item whose text starts with "1" the query gets
        ' "1".
        ComboStocktype.SelectedIndex = 0

        LabelOtherstock.Visible = True
        LabelOtherstock.Text = "สถานะการตัดสต๊อก"
        ComboOther_stock.Visible = True
        ComboOther_stock.SelectedIndex = 0

        RadioButton1.Checked = True

        TxtCodebegin.Focus()
    End Sub
    ''' <summary>
    ''' The seek button is visible only in modes 1 and 2, which pick the part or the brand lookup
    ''' dialog. After the modal dialog closes, ShowData is given myFormParameterStrA, so the chosen
    ''' code has to be in that variable by then. If it is empty, ShowData returns and the text box
    ''' is left unchanged.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked = True Then
            Dim frm As New Frm_seekotherpart
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekotherbrand
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Checks a code against Other_part in mode 1 or against Other_brand in mode 2. If the code is
    ''' found, the stored code is written back to TxtCodebegin and its description to LabelDes; if
    ''' not, both are cleared, so PrintData then filters on an empty code. In modes 3 and 4 it only
    ''' opens and closes the connection.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mCommand As New OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDbDataReader
        Try
            ' An empty code returns before the connection is touched, leaving the text box and
            ' LabelDes as they are.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' ConnectionString can only be set while the connection is closed, so any open
                ' state left by another method is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                mSQL = "Select * From Other_part Where Other_code=?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    ' OleDb binds the ? placeholders by position, not by the parameter name, so
                    ' the order of AddWithValue calls must match the order of the ? marks.
                    .Parameters.AddWithValue("@Other_code", SeekCode)
                    mReader = .ExecuteReader
                End With

                ' Only the first returned row is used. If a code matches several rows, the first
                ' one the provider returns wins; HasRows tells whether anything matched at all.
                mReader.Read()
                If mReader.HasRows = True Then
                    TxtCodebegin.Text = mReader.Item("Other_code")
                    ' Appending "" turns a DBNull description into an empty string, so a null
                    ' description gives a blank label and no exception.
                    If mReader.Item("Other_part") & "" <> "" Then
                        LabelDes.Text = mReader.Item("Other_part")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mReader.Close()
            End If
            If RadioButton2.Checked = True Then
                mSQL = "Select * From Other_brand Where Other_brandcode=?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Other_brandcode", SeekCode)
                    mReader = .ExecuteReader
                End With

                mReader.Read()
                If mReader.HasRows = True Then
                    TxtCodebegin.Text = mReader.Item("Other_brandcode")
                    If mReader.Item("Other_brand") & "" <> "" Then
                        LabelDes.Text = mReader.Item("Other_brand")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mReader.Close()
            End If
            myConn.Close()
        Catch Excep As Exception
            ' Any failure, such as a missing table or column, is shown to the user and the
            ' connection is closed; the inputs keep whatever was last written.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Excep.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Runs only the block for the checked radio button. Modes 1 to 3 first fill mDs with the
    ''' column layout of Other, then fill mDs1 with the matching rows and show them in GridControl.
    ''' They then walk the grid and append one row per record to mDs, adding a contract holder name
    ''' to each. Mode 4 fills mDs straight from a grouped query. An empty result gives a message
    ''' instead of a preview.
    ''' </summary>
    Private Sub PrintData()
        Dim mCommand As OleDbCommand
        Dim mSQL As String
        Dim mAdapter As OleDbDataAdapter
        Dim mAdapter1 As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mDs1 As DataSet
        Dim mRepName As String
        Dim mReport As Stimulsoft.Report.StiReport
        Dim mShowCondition As String
        Dim mReader As OleDbDataReader
        Dim mTable As String
        Dim mTbl As DataTable
        Dim mTypeOfMatch1 As String
        Dim mRow As DataRow
        Dim i As Integer
        Dim mTypeOfMatch2 As String
        Dim mRow1 As DataRow
        Dim i1 As Integer
        Dim mTypeOfMatch3 As String
        Dim mRow2 As DataRow
        Dim i2 As Integer
        Try
            ' Exiting here still runs the Finally block, which resets the cursor and closes
            ' myConn.
            If mCanprint = False Then Exit Sub
            mReport = New Stimulsoft.Report.StiReport
            mCommand = New OleDbCommand
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                If TxtCodebegin.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' ShowData re-reads the typed code to refresh LabelDes for the report header.
                    ' It closes myConn when it finishes, which is why the connection is reopened
                    ' just below.
                    Call ShowData(TxtCodebegin.Text)
                End If
                mRepName = myReportPath & "\" & "Rep_otherstockbycode.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' The two aliases add the columns Artitles and Arnames, both typed like
                ' Other_part, to the Other layout. The loop fills Arnames with the holder name and
                ' never sets Artitles. Rows returned by this fill stay in mDs alongside the copied
                ' ones.
                mSQL = " Select  Other.* , Other_part As Artitles, Other_part As Arnames  "
                mSQL &= " From Other  Where OtherID ='Blank'"
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mDs = New DataSet
                mAdapter.Fill(mDs, "Other")

                mTbl = mDs.Tables("Other")
                mTypeOfMatch1 = CStr(1)
                '--------------- เพิ่ม AR ---------------
                mSQL = "Select  * From Other    "
                mSQL &= " Where Other_code =? "

                mSQL &= " And Stocktype =? "
                mSQL &= " And Other_stock =? "

                mSQL &= " Order By OtherID"
                mAdapter1 = New OleDbDataAdapter(mSQL, myConn)
                ' The three values fill the ? marks in order: code, stock type and stock status.
                ' The last two are the first character of each combo's text.
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_code", TxtCodebegin.Text)
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Stocktype", Mid(ComboStocktype.Text, 1, 1))
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                mDs1 = New DataSet
                mAdapter1.Fill(mDs1, "Other")

                ' The rows are bound to the grid and read back one at a time by moving the focused
                ' row. Each cell value therefore comes from the focused row, and the copy order
                ' follows the grid's row order. With zero rows, RowCount is 0 and the loop body
                ' never runs.
                GridControl.DataSource = mDs1.Tables("Other")
                GridView.MoveFirst()

                For i = 0 To GridView.RowCount - 1

                    mRow = mTbl.NewRow
                    mRow("OtherID") = GridView.GetFocusedRowCellValue("OtherID")
                    mRow("Other_part") = GridView.GetFocusedRowCellValue("Other_part")
                    mRow("Other_brand") = GridView.GetFocusedRowCellValue("Other_brand")
                    mRow("Otherdes1") = GridView.GetFocusedRowCellValue("Otherdes1")
                    mRow("Otherdes2") = GridView.GetFocusedRowCellValue("Otherdes2")
                    mRow("Otherdes3") = GridView.GetFocusedRowCellValue("Otherdes3")
                    mRow("Otherdes4") = GridView.GetFocusedRowCellValue("Otherdes4")
                    mRow("Otherdes5") = GridView.GetFocusedRowCellValue("Otherdes5")
                    mRow("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    mRow("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    ' A null ARCardtype becomes "" here, so only the text "1" looks in Arcardhead.
                    ' Every other value, null included, looks in Loancardhead.
                    If GridView.GetFocusedRowCellValue("ARCardtype") & "" = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            ' Refproduct is used as the contract number; a null value is sent as
                            ' an empty string.
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With
                        mReader.Read()
                        If mReader.HasRows = True Then
                            ' The holder name is the title and the name joined by one space, so
                            ' Artitle "A" and Arname "B" give "A B". A null title gives " B", and
                            ' a contract with no match gives "".
                            mRow("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow("Arnames") = ""
                        End If
                        mReader.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With

                        mReader.Read()
                        If mReader.HasRows = True Then
                            mRow("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow("Arnames") = ""
                        End If
                    End If
                    ' The reader is closed before the next grid row runs mCommand again on the
                    ' same connection.
                    mReader.Close()
                    mRow("Other_status") = GridView.GetFocusedRowCellValue("Other_status")
                    mRow("Other_cost") = GridView.GetFocusedRowCellValue("Other_cost")
                    mRow("Other_price") = GridView.GetFocusedRowCellValue("Other_price")
                    mRow("Other_count") = GridView.GetFocusedRowCellValue("Other_count")
                    mRow("Stocktype") = GridView.GetFocusedRowCellValue("Stocktype")
                    mRow("Stockremain") = GridView.GetFocusedRowCellValue("Stockremain")
                    mRow("Other_SN") = GridView.GetFocusedRowCellValue("Other_SN")
                    mRow("Other_stock") = GridView.GetFocusedRowCellValue("Other_stock")
                    mRow("Other_locationdes") = GridView.GetFocusedRowCellValue("Other_locationdes")
                    mTbl.Rows.Add(mRow)
                    GridView.MoveNext()
                Next

                mTable = "Other"
                ' Builds the header line shown on the report: the mode caption, the code and its
                ' description from LabelDes, and the full text of both combo boxes.
                mShowCondition = "ประเภทสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & _
                                            "      ชนิดการตัดสต๊อก : " & ComboStocktype.Text & _
                                            "      สถานะการตัดสต๊อก : " & ComboOther_stock.Text & " "

                ' Counts every row in mDs's Other table, so the preview opens if the copy loop or
                ' the first fill added any row.
                If mDs.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                ' The script language is set before Load and Compile. The variables Companyname,
                ' Printname and ShowCondition are set on the compiled report, and RegData then
                ' supplies mDs, whose table is named Other.
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mRepName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDs)
                mReport.Show()
                myConn.Close()
            End If
            ' Mode 2 repeats mode 1 step for step but filters on Other_brandcode, uses a brand
            ' caption and loads the brand report file. A change to either block usually needs the
            ' same change in the other.
            If RadioButton2.Checked = True Then
                If TxtCodebegin.Text = "" Then
                    LabelDes.Text = ""
                Else
                    Call ShowData(TxtCodebegin.Text)
                End If
                mRepName = myReportPath & "\" & "Rep_otherstockbybrand.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mSQL = " Select  Other.* , Other_part As Artitles, Other_part As Arnames  "
                mSQL &= " From Other  Where OtherID ='Blank'"
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mDs = New DataSet
                mAdapter.Fill(mDs, "Other")

                mTbl = mDs.Tables("Other")
                mTypeOfMatch2 = CStr(1)
                '--------------- เพิ่ม AR ---------------
                mSQL = "Select  * From Other    "
                mSQL &= " Where Other_brandcode =? "

                mSQL &= " And Stocktype =? "
                mSQL &= " And Other_stock =? "

                mSQL &= " Order By OtherID"
                mAdapter1 = New OleDbDataAdapter(mSQL, myConn)
                ' Parameter order follows the ? marks: brand code, stock type, stock status.
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_brandcode", TxtCodebegin.Text)
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Stocktype", Mid(ComboStocktype.Text, 1, 1))
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                mDs1 = New DataSet
                mAdapter1.Fill(mDs1, "Other")

                GridControl.DataSource = mDs1.Tables("Other")
                GridView.MoveFirst()

                For i1 = 0 To GridView.RowCount - 1

                    mRow1 = mTbl.NewRow
                    mRow1("OtherID") = GridView.GetFocusedRowCellValue("OtherID")
                    mRow1("Other_part") = GridView.GetFocusedRowCellValue("Other_part")
                    mRow1("Other_brand") = GridView.GetFocusedRowCellValue("Other_brand")
                    mRow1("Otherdes1") = GridView.GetFocusedRowCellValue("Otherdes1")
                    mRow1("Otherdes2") = GridView.GetFocusedRowCellValue("Otherdes2")
                    mRow1("Otherdes3") = GridView.GetFocusedRowCellValue("Otherdes3")
                    mRow1("Otherdes4") = GridView.GetFocusedRowCellValue("Otherdes4")
                    mRow1("Otherdes5") = GridView.GetFocusedRowCellValue("Otherdes5")
                    mRow1("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    mRow1("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If GridView.GetFocusedRowCellValue("ARCardtype") & "" = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With

                        mReader.Read()
                        If mReader.HasRows = True Then
                            mRow1("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow1("Arnames") = ""
                        End If
                        mReader.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With

                        mReader.Read()
                        If mReader.HasRows = True Then
                            mRow1("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow1("Arnames") = ""
                        End If
                    End If
                    mReader.Close()
                    mRow1("Other_status") = GridView.GetFocusedRowCellValue("Other_status")
                    mRow1("Other_cost") = GridView.GetFocusedRowCellValue("Other_cost")
                    mRow1("Other_price") = GridView.GetFocusedRowCellValue("Other_price")
                    mRow1("Other_count") = GridView.GetFocusedRowCellValue("Other_count")
                    mRow1("Stocktype") = GridView.GetFocusedRowCellValue("Stocktype")
                    mRow1("Stockremain") = GridView.GetFocusedRowCellValue("Stockremain")
                    mRow1("Other_SN") = GridView.GetFocusedRowCellValue("Other_SN")
                    mRow1("Other_stock") = GridView.GetFocusedRowCellValue("Other_stock")
                    mRow1("Other_locationdes") = GridView.GetFocusedRowCellValue("Other_locationdes")
                    mTbl.Rows.Add(mRow1)
                    GridView.MoveNext()
                Next

                mTable = "Other"
                mShowCondition = "ยี่ห้อสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & _
                                            "      ชนิดการตัดสต๊อก : " & ComboStocktype.Text & _
                                            "      สถานะการตัดสต๊อก : " & ComboOther_stock.Text & " "

                If mDs.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mRepName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDs)
                mReport.Show()
                myConn.Close()
            End If
            ' Mode 3 does not call ShowData and reads no combo for stock type. The query fixes
            ' Stocktype to "2" as a literal, and only the stock status comes from
            ' ComboOther_stock.
            If RadioButton3.Checked = True Then

                mRepName = myReportPath & "\" & "Rep_otherstockbySN.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mSQL = " Select  Other.* , Other_part As Artitles, Other_part As Arnames  "
                mSQL &= " From Other  Where OtherID ='Blank'"
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mDs = New DataSet
                mAdapter.Fill(mDs, "Other")

                mTbl = mDs.Tables("Other")
                mTypeOfMatch3 = CStr(1)
                '--------------- เพิ่ม AR ---------------
                mSQL = "Select  * From Other    "
                ' Between includes both ends. If Other_SN is a text column, the comparison is
                ' character by character, so "A1000" falls inside "A100" to "A200".
                mSQL &= " Where Other_SN Between ? And ? "
                mSQL &= " And Stocktype = '" & "2" & "' "
                mSQL &= " And Other_stock =? "

                mSQL &= " Order By OtherID"
                mAdapter1 = New OleDbDataAdapter(mSQL, myConn)
                ' Only three parameters are needed because the Stocktype value is written into the
                ' SQL text. They must stay in the order begin, end, status.
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_SNbegin", TxtCodebegin.Text)
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_SNend", TxtCodeend.Text)
                mAdapter1.SelectCommand.Parameters.AddWithValue("@Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                mDs1 = New DataSet
                mAdapter1.Fill(mDs1, "Other")

                GridControl.DataSource = mDs1.Tables("Other")
                GridView.MoveFirst()

                For i2 = 0 To GridView.RowCount - 1

                    mRow2 = mTbl.NewRow
                    mRow2("OtherID") = GridView.GetFocusedRowCellValue("OtherID")
                    mRow2("Other_part") = GridView.GetFocusedRowCellValue("Other_part")
                    mRow2("Other_brand") = GridView.GetFocusedRowCellValue("Other_brand")
                    mRow2("Otherdes1") = GridView.GetFocusedRowCellValue("Otherdes1")
                    mRow2("Otherdes2") = GridView.GetFocusedRowCellValue("Otherdes2")
                    mRow2("Otherdes3") = GridView.GetFocusedRowCellValue("Otherdes3")
                    mRow2("Otherdes4") = GridView.GetFocusedRowCellValue("Otherdes4")
                    mRow2("Otherdes5") = GridView.GetFocusedRowCellValue("Otherdes5")
                    mRow2("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    mRow2("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If GridView.GetFocusedRowCellValue("ARCardtype") & "" = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With

                        mReader.Read()
                        If mReader.HasRows = True Then
                            mRow2("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow2("Arnames") = ""
                        End If
                        mReader.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With mCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", GridView.GetFocusedRowCellValue("Refproduct") & "")
                            mReader = .ExecuteReader
                        End With

                        mReader.Read()
                        If mReader.HasRows = True Then
                            mRow2("Arnames") = mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        Else
                            mRow2("Arnames") = ""
                        End If
                    End If
                    mReader.Close()
                    mRow2("Other_status") = GridView.GetFocusedRowCellValue("Other_status")
                    mRow2("Other_cost") = GridView.GetFocusedRowCellValue("Other_cost")
                    mRow2("Other_price") = GridView.GetFocusedRowCellValue("Other_price")
                    mRow2("Other_count") = GridView.GetFocusedRowCellValue("Other_count")
                    mRow2("Stocktype") = GridView.GetFocusedRowCellValue("Stocktype")
                    mRow2("Stockremain") = GridView.GetFocusedRowCellValue("Stockremain")
                    mRow2("Other_SN") = GridView.GetFocusedRowCellValue("Other_SN")
                    mRow2("Other_stock") = GridView.GetFocusedRowCellValue("Other_stock")
                    mRow2("Other_locationdes") = GridView.GetFocusedRowCellValue("Other_locationdes")
                    mTbl.Rows.Add(mRow2)
                    GridView.MoveNext()
                Next

                mTable = "Other"
                ' The header shows the typed range and the status combo text; the fixed stock type
                ' is not shown.
                mShowCondition = "ตั้งแต่หมายเลข : " & TxtCodebegin.Text & _
                                 "      ถึงหมายเลข : " & TxtCodeend.Text & _
                                 "      สถานะการตัดสต๊อก : " & ComboOther_stock.Text & " "

                If mDs.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mRepName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDs)
                mReport.Show()
                myConn.Close()
            End If
            ' Mode 4 ignores every input and has no grid step or name lookup. It sums cost, price
            ' and Stockremain for rows whose Other_stock is 'N', one line per code, part, brand
            ' code and brand. The connection opened at the top of PrintData is used, and Fill
            ' would open it itself if it were closed.
            If RadioButton4.Checked = True Then
                mRepName = myReportPath & "\" & "Rep_otherstockbyall.mrt"
                mSQL = "Select Other_code, Other_part, Other_brandcode, Other_brand, "
                mSQL &= " SUM(Other_cost) AS Other_cost, SUM(Other_price) AS Other_price, "
                ' Stockremain is summed into a column named Cal_Code. Two rows in one group with
                ' Stockremain 3 and 5 give Cal_Code 8. Because the part and brand names are
                ' grouping keys, one code whose rows carry two different names prints as two
                ' lines.
                mSQL &= " SUM(Stockremain)  AS Cal_Code FROM  Other "
                mSQL &= " Where Other_stock = 'N' "
                mSQL &= " Group By Other_code,Other_part,Other_brandcode,Other_brand"
                mSQL &= " Order By Other_code"
                mTable = "Other"
                ' A single space is passed, so the report's ShowCondition variable gets a value
                ' even though this mode has no criteria.
                mShowCondition = " "
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mDs = New DataSet
                mAdapter.Fill(mDs, mTable)

                If mDs.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mRepName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDs)
                mReport.Show()
                myConn.Close()
            End If
        Catch Excep As Exception
            ' One handler covers every mode, so a failure in any query, lookup or report load
            ' shows the same message. Finally then resets the cursor and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Excep.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the report file for the checked mode in the designer with the whole Other table,
    ''' ordered by OtherID, registered as data. There is no Compile step and no variables are set,
    ''' so the designer shows the report without the values PrintData supplies.
    ''' </summary>
    Private Sub DesignReport()
        Dim mRepName As String
        Dim mSQL As String
        Dim mTable As String
        Dim mAdapter As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As Stimulsoft.Report.StiReport
        ' The permission test comes before Try, so a denied call returns without changing the
        ' cursor or the connection.
        If mCandesign = False Then Exit Sub
        mReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                mRepName = myReportPath & "\" & "Rep_otherstockbycode.mrt"
                mSQL = "Select * From Other"
                mSQL &= " Order By OtherID"
                mTable = "Other"
            End If
            If RadioButton2.Checked = True Then
                mRepName = myReportPath & "\" & "Rep_otherstockbybrand.mrt"
                mSQL = "Select * From Other"
                mSQL &= " Order By OtherID"
                mTable = "Other"
            End If
            If RadioButton3.Checked = True Then
                mRepName = myReportPath & "\" & "Rep_otherstockbySN.mrt"
                mSQL = "Select * From Other"
                mSQL &= " Order By OtherID"
                mTable = "Other"
            End If
            If RadioButton4.Checked = True Then
                mRepName = myReportPath & "\" & "Rep_otherstockbyall.mrt"
                mSQL = "Select * From Other"
                mSQL &= " Order By OtherID"
                mTable = "Other"
            End If
            mAdapter = New OleDbDataAdapter(mSQL, myConn)
            mDs = New DataSet
            mAdapter.Fill(mDs, mTable)
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mRepName)
            ' The table is registered under the name Other, the same name PrintData uses, so a
            ' report designed here binds to the same data source name when printed.
            mReport.RegData(mDs)
            mReport.Design()
        Catch Excep As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Excep.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub CleckPermission()
        ' Loads this user's rights for this form, looking the form up by Me.Name. Only the first
        ' matching row is read, and when no row matches, all three flags stay True.
        Dim mCommand As New OleDbCommand
        Dim mFormName As String
        Dim mSQL As String
        Dim mReader As OleDbDataReader
        mFormName = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL &= "And Formname=?"

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so the query runs
                ' instead of failing on a null parameter.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormName)
                mReader = .ExecuteReader
            End With

            mReader.Read()
            If mReader.HasRows = True Then
                ' CBool throws on a DBNull field. The exception is caught, so any flags assigned
                ' before the failing field keep their new values and the rest stay True.
                mCanopen = CBool(mReader.Item("Canopen"))
                mCanprint = CBool(mReader.Item("Canprint"))
                mCandesign = CBool(mReader.Item("Candesign"))
                ' Only the toolbar buttons are disabled here; the keyboard shortcuts rely on the
                ' flag checks inside PrintData and DesignReport.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch Excep As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Excep.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a user click. It shows the part-code input with its seek button and both combo
    ''' boxes, and clears the typed code.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True

        LabelEnd.Visible = True
        LabelEnd.Text = "ชนิดการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboStocktype.Visible = True
        ComboStocktype.SelectedIndex = 0

        LabelOtherstock.Visible = True
        LabelOtherstock.Text = "สถานะการตัดสต๊อก"
        ComboOther_stock.Visible = True
        ComboOther_stock.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same layout as mode 1 apart from the caption, and here BtnSeekBegin opens the brand lookup
    ''' instead of the part lookup.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ยี่ห้อสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True

        LabelEnd.Visible = True
        LabelEnd.Text = "ชนิดการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboStocktype.Visible = True
        ComboStocktype.SelectedIndex = 0

        LabelOtherstock.Visible = True
        LabelOtherstock.Text = "สถานะการตัดสต๊อก"
        ComboOther_stock.Visible = True
        ComboOther_stock.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows a begin and an end box for the serial range, hides both seek buttons, and hides the
    ''' stock type combo because PrintData fixes that value for this mode.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่หมายเลข"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = False

        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงหมายเลข"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = False
        ComboStocktype.Visible = False

        LabelOtherstock.Visible = True
        LabelOtherstock.Text = "สถานะการตัดสต๊อก"
        ComboOther_stock.Visible = True
        ComboOther_stock.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Hides every input because the mode 4 query uses none of them. The combo selections are not
    ''' reset here.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = False
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False

        LabelEnd.Visible = False
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboStocktype.Visible = False
        ComboOther_stock.Visible = False

        LabelOtherstock.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

End Class
