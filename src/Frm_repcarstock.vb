' Builds car-stock reports with Stimulsoft from an OLE DB database, choosing the filter, the query
' and the .mrt template by which of ten radio buttons is checked. Each radio button's Click
' handler, and ClearText for the first one, shows only the inputs that report reads. The seek
' buttons open a lookup dialog, take the code it leaves in myModule.myFormParameterStrA, and pass
' it to ShowData or ShowData1, which check it against a lookup table and write back the stored
' code and its description. PrintData queries the data and opens a preview, rebuilding rows
' through the grid for five of the report types; DesignReport opens the same template in the
' designer over unfiltered rows. Every method that touches the database closes and reopens the
' shared myConn from myStrConn before use, and CleckPermission, run at load, sets the flags that
' PrintData and DesignReport check.
Imports Stimulsoft.Report
''' <summary>
''' The form keeps no connection of its own: myConn, myStrConn, myCompanyName, myUserName and the
''' report folder are read from outside this class, and every method here opens and closes the
''' shared connection around its own work.
''' </summary>
Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Permission flag set by CleckPermission from the Permission table. It starts True, so when no
    ''' row matches the current user and form, nothing is restricted. CleckPermission is its only
    ''' reader, and there a False value just closes the connection.
    ''' </summary>
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Checked at the top of PrintData; False turns printing into a silent no-op for both the F5
    ''' key and the toolbar button.
    ''' </summary>
    Dim mCanprint As Boolean = True
    ''' <summary>
    ''' Checked at the top of DesignReport, the same way mCanprint guards PrintData, so F6 is
    ''' refused even though the keyboard path never touches the disabled toolbar item.
    ''' </summary>
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Permissions are read before ClearText, so the print and design toolbar items are already
    ''' enabled or disabled when the default report layout first appears.
    ''' </summary>
    Private Sub Frm_repcarstock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeekBegin, "ค้นหารหัส")
        ToolTip.SetToolTip(Me.BtnSeekEnd, "ค้นหารหัส")
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Form-level keyboard map: Enter and Down move focus forward, Up moves it back, and the
    ''' function keys mirror the toolbar (F4 clear, F5 print, F6 design, F9 close). F5 and F6 call
    ''' PrintData and DesignReport directly, so the permission checks inside those methods are what
    ''' guard these keys, not the toolbar items' Enabled state.
    ''' </summary>
    Private Sub Frm_repcarstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait sends a Tab keystroke and waits for it to be processed, so focus has
            ' already moved to the next control in tab order when this handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax a leading + means Shift, so this moves focus to the previous
            ' control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' KeyDown already turns Enter into a Tab. Marking the carriage-return character as handled
    ''' here stops it from also reaching the focused control, where it could beep or be typed.
    ''' </summary>
    Private Sub Frm_repcarstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores the layout of the product-type report (RadioButton1). It repeats the body of
    ''' RadioButton1_Click, then checks RadioButton1 and focuses the first code box. Setting Checked
    ''' in code does not raise the Click event, so the layout lines have to be repeated here rather
    ''' than left to RadioButton1_Click.
    ''' </summary>
    Private Sub ClearText()
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = "" : TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ' Index 0 is the combo's first stock-status entry, and PrintData later reads only its
        ' first character. This line needs the combo to hold at least one item; otherwise setting
        ' the index raises.
        ComboCar_stock.Visible = True : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = False : Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False
        RadioButton1.Checked = True
        ' Focus goes to the code box because this layout starts with a code entry.
        TxtCodebegin.Focus()
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked report type, then validates the code it
    ''' left in myModule.myFormParameterStrA through ShowData. Only RadioButton1, 2, 4 and 8 have a
    ''' dialog here. For the other types the Click handlers hide this button, and a click would do
    ''' nothing. The four Ifs are independent, so whichever button is checked decides which one
    ''' runs.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked = True Then '// ประเภท
            ' ShowDialog blocks until the lookup closes, so the shared parameter is read only
            ' after the dialog is gone. If the dialog leaves the parameter empty, ShowData returns
            ' at once and the boxes keep their contents.
            Dim MyFormSeek = New Frm_seekcarpart
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton2.Checked = True Then '// ยี่ห้อ
            Dim MyFormSeek = New Frm_seekcarbrand
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton4.Checked = True Then '//สถานที่เก็บ
            Dim MyFormSeek = New Frm_seeklocationcode
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton8.Checked = True Then '//รหัสผู้ครอบครอง
            ' RadioButton8 looks up by IDCard in Arhistory. ShowData fills TxtCodebegin and
            ' LabelDes the same way it does for the other three types.
            Dim MyFormSeek = New Frm_seekarhistory
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData(myModule.myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only the location report (RadioButton4) shows this button. Its second box holds a
    ''' product-type code, so the car-part lookup is used, and ShowData1 writes the result into
    ''' TxtCodeend and LabelDes1.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton4.Checked = True Then
            Dim MyFormSeek = New Frm_seekcarpart
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData1(myModule.myFormParameterStrA)
            TxtCodeend.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Third-box lookup for the registration report (RadioButton5). The product-type code goes
    ''' through ShowData1 into Txtcode3, sharing LabelDes1 with the location report's second box.
    ''' </summary>
    Private Sub BtnSeek3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek3.Click
        If RadioButton5.Checked = True Then
            Dim MyFormSeek = New Frm_seekcarpart
            MyFormSeek.Location = New Point(159, 101)
            MyFormSeek.ShowDialog(Me)
            Call ShowData1(myModule.myFormParameterStrA)
            Txtcode3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Checks SeekCode against the lookup table chosen by the checked radio button, then writes the
    ''' stored code into TxtCodebegin and its description into LabelDes; only the first matching row
    ''' is used. An unknown code blanks both boxes. PrintData calls this before reporting, so a
    ''' typed code that does not exist becomes an empty filter value. The method leaves myConn
    ''' closed, so a caller that needs the connection open must reopen it.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Try
            ' An empty code returns before the connection is touched, leaving the boxes as they
            ' are. A Nothing code would raise here and end up in the Catch below.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' Closing first lets Open run whatever state an earlier method left the shared
                ' connection in; calling Open on a connection that is already open raises.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Product-type lookup: Car_part rows keyed by Car_code, with the description in the
            ' Car_part column. OLE DB placeholders are positional, so the single parameter added
            ' below binds to the ? by its order, not by its name.
            If RadioButton1.Checked = True Then '// ประเภท
                Dim mySQL As String = "Select * From Car_part " & "Where Car_code=?"

                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                ' Read moves to the first row if there is one, and HasRows then tells a match from
                ' no match. If several rows share the code, only the first is shown.
                mydr.Read()
                If mydr.HasRows = True Then
                    ' The box is overwritten with the code as stored in the table, not with the
                    ' text that was searched for.
                    TxtCodebegin.Text = CStr(mydr.Item("Car_code"))
                    ' VB concatenates a DBNull with "" to give "", so this test treats a null
                    ' description like an empty one. It also keeps CStr from being called on
                    ' DBNull, which would raise.
                    If mydr.Item("Car_part") & "" <> "" Then
                        LabelDes.Text = CStr(mydr.Item("Car_part"))
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    ' No match: both boxes are cleared, so a print that follows filters on an
                    ' empty code.
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mydr.Close()
            End If
            ' Brand lookup: Car_brand rows keyed by Car_brandcode, with the description in
            ' Car_brand. The write-back and null handling are the same as in the product-type
            ' block.
            If RadioButton2.Checked = True Then '// ยี่ห้อ
                Dim mySQL As String = "Select * From Car_brand " & "Where Car_brandcode=?"

                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                mydr.Read()
                If mydr.HasRows = True Then
                    TxtCodebegin.Text = CStr(mydr.Item("Car_brandcode"))
                    If mydr.Item("Car_brand") & "" <> "" Then
                        LabelDes.Text = CStr(mydr.Item("Car_brand"))
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mydr.Close()
            End If
            ' Storage-location lookup keyed by Locationcode, with the description in Locationdes.
            If RadioButton4.Checked = True Then
                Dim mySQL As String = "Select * From Locationcode " & "Where Locationcode=?"

                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                mydr.Read()
                If mydr.HasRows = True Then
                    TxtCodebegin.Text = CStr(mydr.Item("Locationcode"))
                    If mydr.Item("Locationdes") & "" <> "" Then
                        LabelDes.Text = CStr(mydr.Item("Locationdes"))
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mydr.Close()
            End If
            ' Owner lookup in Arhistory keyed by IDCard; the Arname column becomes the
            ' description.
            If RadioButton8.Checked = True Then
                Dim mySQL As String = "Select * From Arhistory " & "Where IDCard=?"

                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                mydr.Read()
                If mydr.HasRows = True Then
                    TxtCodebegin.Text = CStr(mydr.Item("IDCard"))
                    If mydr.Item("Arname") & "" <> "" Then
                        LabelDes.Text = CStr(mydr.Item("Arname"))
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                mydr.Close()
            End If

            ' The connection is closed on success too, which is why callers such as PrintData
            ' reopen myConn after calling this.
            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a bad connection string or a missing column, is shown in a
            ' message box and swallowed. The caller then continues with whatever the boxes held
            ' when the exception occurred.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Second lookup, used for the product-type box: the location report (RadioButton4) shows it as
    ''' TxtCodeend and the registration report (RadioButton5) as Txtcode3. Both branches query
    ''' Car_part by Car_code and write the description into LabelDes1, and an unknown code blanks
    ''' the target box. Like ShowData, it returns early on an empty code and leaves myConn closed.
    ''' </summary>
    Private Sub ShowData1(ByVal SeekCode As String)
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Location report: the result goes to the second box.
            If RadioButton4.Checked = True Then
                Dim mySQL As String = "Select * From Car_part " & "Where Car_code=?"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                mydr.Read()
                If mydr.HasRows = True Then
                    TxtCodeend.Text = CStr(mydr.Item("Car_code"))
                    If mydr.Item("Car_part") & "" <> "" Then
                        LabelDes1.Text = CStr(mydr.Item("Car_part"))
                    Else
                        LabelDes1.Text = ""
                    End If
                Else
                    TxtCodeend.Text = ""
                    LabelDes1.Text = ""
                End If
                mydr.Close()
            End If
            ' Registration report: the same query, but the result goes to the third box.
            If RadioButton5.Checked = True Then
                Dim mySQL As String = "Select * From Car_part " & "Where Car_code=?"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                End With
                Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
                mydr.Read()
                If mydr.HasRows = True Then
                    Txtcode3.Text = CStr(mydr.Item("Car_code"))
                    If mydr.Item("Car_part") & "" <> "" Then
                        LabelDes1.Text = CStr(mydr.Item("Car_part"))
                    Else
                        LabelDes1.Text = ""
                    End If
                Else
                    Txtcode3.Text = ""
                    LabelDes1.Text = ""
                End If
                mydr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Runs the report for the checked radio button, with one separate If block per report type.
    ''' Five types (RadioButton1, 2, 3, 5 and 6) load matching Car rows into the grid, walk the grid
    ''' row by row, and append copies to a second table, adding the contract holder's name to each
    ''' row. The other five fill their DataSet straight from a query. Each block stops with a
    ''' message when its report table is empty. Otherwise it loads the .mrt template, compiles it,
    ''' sets three report variables, registers the data and opens the preview.
    ''' </summary>
    Private Sub PrintData()
        Try
            ' The permission check sits inside the Try, so the Finally still resets the cursor and
            ' closes myConn on this early exit.
            If mCanprint = False Then Exit Sub
            Dim rpt As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim myReportPath As String
            Dim sql As String
            Dim da As OleDb.OleDbDataAdapter
            Dim da1 As OleDb.OleDbDataAdapter
            Dim ds As DataSet
            Dim ds1 As DataSet
            Dim myGroupName As String
            Dim ShowCondition As String
            Dim myDr As OleDb.OleDbDataReader
            ' The wait cursor is set once here and reset in Finally, which also runs on every Exit
            ' Sub below.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Product-type report: Car rows with the given Car_code and the chosen stock status.
            If RadioButton1.Checked = True Then '// ประเภท
                ' The typed code is validated first. ShowData closes myConn, which is why the
                ' block reopens it straight after. If the code is unknown, ShowData clears
                ' TxtCodebegin and the query below filters on Car_code = ''.
                If TxtCodebegin.Text = "" Then LabelDes.Text = "" Else ShowData(TxtCodebegin.Text)
                myReportPath = myModule.myReportPath & "\Rep_carstockbycode.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close() 'จบการเชื่อมต่อ
                    .ConnectionString = myStrConn
                    .Open()
                End With 'สร้างเชื่อมต่อใหม่
                ' This query is run for its column layout. It yields a table named Car with every
                ' Car column plus Artitles and Arnames, both aliased from Car_part so they take
                ' that column's type. The loop below appends the rows the report actually shows to
                ' this table, and this DataSet, not ds1, goes to the report.
                sql = " Select  Car.* , Car_part As Artitles, Car_part As Arnames  "
                sql = sql & " From Car  Where Car_machineno ='Blank'"
                da = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ds = New DataSet 'จองที่ว่างในหน่วยความจำ
                da.Fill(ds, "Car")

                Dim tblCar = ds.Tables("Car")
                Dim Row As DataRow
                Dim i As Integer

                ' The real filter. The two ? placeholders bind in the order the parameters are
                ' added: first the code from TxtCodebegin, then the stock status.
                sql = "Select  * From Car    "
                sql = sql & " Where Car_code =? "
                sql = sql & " And Car_stock =? "
                sql = sql & " Order By Car_machineno"
                da1 = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                da1.SelectCommand.Parameters.AddWithValue("?", TxtCodebegin.Text)
                ' Only the first character of the combo text is sent, so the entries must begin
                ' with the status code: an entry whose text starts with N is compared as 'N'.
                da1.SelectCommand.Parameters.AddWithValue("?", Mid(Me.ComboCar_stock.Text, 1, 1))
                ds1 = New DataSet 'จองที่ว่างในหน่วยความจำ
                da1.Fill(ds1, "Car")
                ' Binding ds1 to the grid makes the grid the source of the loop. The loop reads
                ' the focused row, so rows are copied in the grid's row order.
                GridControl.DataSource = ds1.Tables("Car")
                GridView.MoveFirst()
                ' The loop runs RowCount times and moves the focus one row per pass.
                ' GetFocusedRowCellValue reads the current row, so MoveFirst above and MoveNext at
                ' the end of the body must stay paired with this count. With zero rows the body
                ' never runs, and the empty check after the loop stops the report.
                For i = 0 To GridView.RowCount - 1
                    ' NewRow builds a row with the template table's columns, and any cell not
                    ' assigned here stays null in the report. This branch does not copy Car_part
                    ' or Car_locationdes, which the other grid-based branches copy.
                    Row = tblCar.NewRow()
                    Row("Car_machineno") = GridView.GetFocusedRowCellValue("Car_machineno")
                    Row("Car_tankno") = GridView.GetFocusedRowCellValue("Car_tankno")
                    Row("Car_regno") = GridView.GetFocusedRowCellValue("Car_regno")
                    Row("Car_brand") = GridView.GetFocusedRowCellValue("Car_brand")
                    Row("Car_model") = GridView.GetFocusedRowCellValue("Car_model")
                    Row("Car_color") = GridView.GetFocusedRowCellValue("Car_color")
                    Row("Car_modelyear") = GridView.GetFocusedRowCellValue("Car_modelyear")
                    Row("Car_gegis") = GridView.GetFocusedRowCellValue("Car_gegis")
                    Row("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Row("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    ' The holder's name comes from one of two header tables, matched with
                    ' Contractno = Refproduct. ARCardtype "1" selects Arcardhead; anything else
                    ' selects Loancardhead, including null, which "" & turns into "". The lookup
                    ' runs once per grid row, so 100 grid rows mean 100 extra queries on the open
                    ' myConn.
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then  'กรณี เอาชื่อ Artitle + Arname เลย กับกรณีไม่ใช่1
                        sql = "Select  *  From Arcardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            ' "" & turns a null Refproduct into an empty string, so a car without
                            ' a reference looks up Contractno = ''.
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            ' Title and name are joined by one space: a title "T" and a name "N"
                            ' give "T N". A null title leaves a leading space, because VB
                            ' concatenates DBNull as an empty string. The Artitles column is never
                            ' filled.
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                        myDr.Close()
                    Else
                        sql = "Select  *  From Loancardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                    End If
                    ' Closing after the If covers the Loancardhead branch, which does not close
                    ' its reader inside, so no reader is left open when cmd runs again for the
                    ' next row.
                    myDr.Close()
                    Row("Totalcost") = GridView.GetFocusedRowCellValue("Totalcost")
                    Row("Totalprice") = GridView.GetFocusedRowCellValue("Totalprice")
                    ' The copy is added to ds's table, and MoveNext then moves the grid focus for
                    ' the next pass.
                    tblCar.Rows.Add(Row)
                    GridView.MoveNext()
                Next

                myGroupName = "Car"
                ' ShowCondition is the readable filter line passed to the report: the code, its
                ' looked-up description, and the full combo text.
                ShowCondition = "ประเภทสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & _
                           "     สถานะการตัดสต๊อก : " & ComboCar_stock.Text & " "
                ' The check counts the built table, not ds1, so it fires when the grid had no
                ' rows. myConn is closed here and again in Finally; closing a connection that is
                ' already closed does nothing.
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                ' The template path is the configured report folder plus a fixed file name for
                ' each report type. Load reads the .mrt, and Compile builds the compiled report,
                ' so the indexer assignments that follow set its variables Companyname, Printname
                ' and ShowCondition by name. RegData then registers ds so its table, named Car
                ' here, is available to the report, and Show opens the preview.
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Brand report: same flow as the product-type report, but it filters on Car_brandcode
            ' and also copies Car_part and Car_locationdes into each row.
            If RadioButton2.Checked = True Then '// ยี่ห้อ
                If TxtCodebegin.Text = "" Then LabelDes.Text = "" Else ShowData(TxtCodebegin.Text)
                myReportPath = myModule.myReportPath & "\Rep_carstockbybrand.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close() 'จบการเชื่อมต่อ
                    .ConnectionString = myStrConn
                    .Open()
                End With 'สร้างเชื่อมต่อใหม่
                sql = " Select  Car.* , Car_part As Artitles, Car_part As Arnames  "
                sql = sql & " From Car  Where Car_machineno ='Blank'"
                da = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ds = New DataSet 'จองที่ว่างในหน่วยความจำ
                da.Fill(ds, "Car")

                Dim tblCar = ds.Tables("Car")
                Dim Row As DataRow
                Dim i As Integer

                sql = "Select  * From Car    "
                sql = sql & " Where Car_brandcode =? "
                sql = sql & " And Car_stock =? "
                sql = sql & " Order By Car_machineno"
                da1 = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                da1.SelectCommand.Parameters.AddWithValue("?", TxtCodebegin.Text)
                da1.SelectCommand.Parameters.AddWithValue("?", Mid(Me.ComboCar_stock.Text, 1, 1))
                ds1 = New DataSet 'จองที่ว่างในหน่วยความจำ
                da1.Fill(ds1, "Car")
                GridControl.DataSource = ds1.Tables("Car")
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    Row = tblCar.NewRow()
                    Row("Car_machineno") = GridView.GetFocusedRowCellValue("Car_machineno")
                    Row("Car_tankno") = GridView.GetFocusedRowCellValue("Car_tankno")
                    Row("Car_regno") = GridView.GetFocusedRowCellValue("Car_regno")
                    Row("Car_brand") = GridView.GetFocusedRowCellValue("Car_brand")
                    Row("Car_part") = GridView.GetFocusedRowCellValue("Car_part")
                    Row("Car_model") = GridView.GetFocusedRowCellValue("Car_model")
                    Row("Car_color") = GridView.GetFocusedRowCellValue("Car_color")
                    Row("Car_modelyear") = GridView.GetFocusedRowCellValue("Car_modelyear")
                    Row("Car_gegis") = GridView.GetFocusedRowCellValue("Car_gegis")
                    Row("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Row("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then  'กรณี เอาชื่อ Artitle + Arname เลย กับกรณีไม่ใช่1
                        sql = "Select  *  From Arcardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                        myDr.Close()
                    Else
                        sql = "Select  *  From Loancardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                    End If
                    myDr.Close()
                    Row("Totalcost") = GridView.GetFocusedRowCellValue("Totalcost")
                    Row("Totalprice") = GridView.GetFocusedRowCellValue("Totalprice")
                    ' The storage-location description is carried into the rows of the brand,
                    ' model, registration and expiry reports; the product-type report leaves it
                    ' empty.
                    Row("Car_locationdes") = GridView.GetFocusedRowCellValue("Car_locationdes")
                    tblCar.Rows.Add(Row)
                    GridView.MoveNext()
                Next

                myGroupName = "Car"
                ShowCondition = "ยี่ห้อสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & _
                           "      สถานะการตัดสต๊อก : " & ComboCar_stock.Text & " "
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Model report: there is no code lookup. It matches Car_model against the free text in
            ' Txtname, plus the chosen stock status.
            If RadioButton3.Checked = True Then '// รุ่น

                myReportPath = myModule.myReportPath & "\Rep_carstockbymodel.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close() 'จบการเชื่อมต่อ
                    .ConnectionString = myStrConn
                    .Open()
                End With 'สร้างเชื่อมต่อใหม่
                sql = " Select  Car.* , Car_part As Artitles, Car_part As Arnames  "
                sql = sql & " From Car  Where Car_machineno ='Blank'"
                da = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ds = New DataSet 'จองที่ว่างในหน่วยความจำ
                da.Fill(ds, "Car")

                Dim tblCar = ds.Tables("Car")
                Dim Row As DataRow
                Dim i As Integer

                sql = "Select  * From Car    "
                sql = sql & " Where Car_model Like ? "
                sql = sql & " And Car_stock =? "
                sql = sql & " Order By Car_machineno"
                da1 = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ' The text is wrapped in % wildcards for a contains match, so "ab" becomes "%ab%".
                ' An empty box gives "%%", which matches every row whose Car_model is not null.
                da1.SelectCommand.Parameters.AddWithValue("?", "%" & Txtname.Text & "%")
                da1.SelectCommand.Parameters.AddWithValue("?", Mid(Me.ComboCar_stock.Text, 1, 1))
                ds1 = New DataSet 'จองที่ว่างในหน่วยความจำ
                da1.Fill(ds1, "Car")
                GridControl.DataSource = ds1.Tables("Car")
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    Row = tblCar.NewRow()
                    Row("Car_machineno") = GridView.GetFocusedRowCellValue("Car_machineno")
                    Row("Car_tankno") = GridView.GetFocusedRowCellValue("Car_tankno")
                    Row("Car_regno") = GridView.GetFocusedRowCellValue("Car_regno")
                    Row("Car_brand") = GridView.GetFocusedRowCellValue("Car_brand")
                    Row("Car_part") = GridView.GetFocusedRowCellValue("Car_part")
                    Row("Car_model") = GridView.GetFocusedRowCellValue("Car_model")
                    Row("Car_color") = GridView.GetFocusedRowCellValue("Car_color")
                    Row("Car_modelyear") = GridView.GetFocusedRowCellValue("Car_modelyear")
                    Row("Car_gegis") = GridView.GetFocusedRowCellValue("Car_gegis")
                    Row("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Row("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then  'กรณี เอาชื่อ Artitle + Arname เลย กับกรณีไม่ใช่1
                        sql = "Select  *  From Arcardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                        myDr.Close()
                    Else
                        sql = "Select  *  From Loancardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                    End If
                    myDr.Close()
                    Row("Totalcost") = GridView.GetFocusedRowCellValue("Totalcost")
                    Row("Totalprice") = GridView.GetFocusedRowCellValue("Totalprice")
                    Row("Car_locationdes") = GridView.GetFocusedRowCellValue("Car_locationdes")
                    tblCar.Rows.Add(Row)
                    GridView.MoveNext()
                Next

                myGroupName = "Car"
                ' ShowCondition shows the raw search text, because there is no code to look up.
                ShowCondition = "รุ่นสินค้า : " & Txtname.Text & _
                    "      สถานะการตัดสต๊อก : " & ComboCar_stock.Text & " "
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Storage-location report: a location code and a product-type code are both validated
            ' first. Car rows matching both are then read straight into the report's DataSet,
            ' without the grid or the name lookup.
            If RadioButton4.Checked = True Then '// สถานที่เก็บ
                If TxtCodebegin.Text = "" Then LabelDes.Text = "" Else ShowData(TxtCodebegin.Text)
                ' ShowData1 sees RadioButton4 checked and fills TxtCodeend. Both lookups leave
                ' myConn closed, and this block does not reopen it.
                If TxtCodeend.Text = "" Then LabelDes1.Text = "" Else ShowData1(TxtCodeend.Text)
                myReportPath = myModule.myReportPath & "\Rep_carstockbylocation.mrt"

                sql = "SELECT *  FROM Car "
                sql = sql & " Where Car_locationcode =? "
                sql = sql & " And Car_code =? "
                ' The stock status is fixed to 'N' here; RadioButton4_Click hides the stock combo
                ' for this report.
                sql = sql & " And Car_stock = 'N' "
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
                ShowCondition = "สถานที่เก็บ : " & TxtCodebegin.Text & "-" & LabelDes.Text & _
                    "      ประเภทสินค้า : " & TxtCodeend.Text & "-" & LabelDes1.Text & " "

                ' myConn may be closed after the lookups above. DataAdapter.Fill opens a closed
                ' connection for the fill and closes it again, so the query still runs. Parameters
                ' bind in order: location first, then product type.
                da = New OleDb.OleDbDataAdapter(sql, myConn)
                da.SelectCommand.Parameters.AddWithValue("?", TxtCodebegin.Text)
                da.SelectCommand.Parameters.AddWithValue("?", TxtCodeend.Text)
                ds = New DataSet
                da.Fill(ds, myGroupName)
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Registration-number report: plates within a range, one product type, and a stock
            ' status chosen in the second combo.
            If RadioButton5.Checked = True Then '// เลขทะเบียน
                ' This lookup runs only for the plate report. With a non-empty Txtcode3 it
                ' closes and reopens myConn, and the reopen below follows it.
                If Txtcode3.Text = "" Then LabelDes1.Text = "" Else ShowData1(Txtcode3.Text)
                myReportPath = myModule.myReportPath & "\Rep_carstockbyregno.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close() 'จบการเชื่อมต่อ
                    .ConnectionString = myStrConn
                    .Open()
                End With 'สร้างเชื่อมต่อใหม่
                sql = " Select  Car.* , Car_part As Artitles, Car_part As Arnames  "
                sql = sql & " From Car  Where Car_machineno ='Blank'"
                da = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ds = New DataSet 'จองที่ว่างในหน่วยความจำ
                da.Fill(ds, "Car")

                Dim tblCar = ds.Tables("Car")
                Dim Row As DataRow
                Dim i As Integer

                sql = "Select  * From Car    "
                ' Between includes both ends. If Car_regno is text, the range follows character
                ' order: 'A' to 'C' takes 'B10' and 'C' but not 'C1'.
                sql = sql & " Where Car_regno Between ? And ? "
                sql = sql & " And Car_code =? "
                sql = sql & " And Car_stock =? "
                sql = sql & " Order By Car_machineno"
                da1 = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ' Four parameters bound by position: range start, range end, the product type from
                ' Txtcode3, and the first character of ComboCar_stockend. ComboCar_stock is hidden
                ' for this report and is not read here.
                da1.SelectCommand.Parameters.AddWithValue("?", TxtCodebegin.Text)
                da1.SelectCommand.Parameters.AddWithValue("?", TxtCodeend.Text)
                da1.SelectCommand.Parameters.AddWithValue("?", Txtcode3.Text)
                da1.SelectCommand.Parameters.AddWithValue("?", Mid(Me.ComboCar_stockend.Text, 1, 1))
                ds1 = New DataSet 'จองที่ว่างในหน่วยความจำ
                da1.Fill(ds1, "Car")
                GridControl.DataSource = ds1.Tables("Car")
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    Row = tblCar.NewRow()
                    Row("Car_machineno") = GridView.GetFocusedRowCellValue("Car_machineno")
                    Row("Car_tankno") = GridView.GetFocusedRowCellValue("Car_tankno")
                    Row("Car_regno") = GridView.GetFocusedRowCellValue("Car_regno")
                    Row("Car_brand") = GridView.GetFocusedRowCellValue("Car_brand")
                    Row("Car_part") = GridView.GetFocusedRowCellValue("Car_part")
                    Row("Car_model") = GridView.GetFocusedRowCellValue("Car_model")
                    Row("Car_color") = GridView.GetFocusedRowCellValue("Car_color")
                    Row("Car_modelyear") = GridView.GetFocusedRowCellValue("Car_modelyear")
                    Row("Car_gegis") = GridView.GetFocusedRowCellValue("Car_gegis")
                    Row("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Row("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then  'กรณี เอาชื่อ Artitle + Arname เลย กับกรณีไม่ใช่1
                        sql = "Select  *  From Arcardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                        myDr.Close()
                    Else
                        sql = "Select  *  From Loancardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                    End If
                    myDr.Close()
                    Row("Totalcost") = GridView.GetFocusedRowCellValue("Totalcost")
                    Row("Totalprice") = GridView.GetFocusedRowCellValue("Totalprice")
                    Row("Car_locationdes") = GridView.GetFocusedRowCellValue("Car_locationdes")
                    tblCar.Rows.Add(Row)
                    GridView.MoveNext()
                Next

                myGroupName = "Car"
                ' The product-type description comes from LabelDes1, which ShowData1 filled from
                ' Txtcode3 above.
                ShowCondition = "ตั้งแต่เลขทะเบียน : " & TxtCodebegin.Text & _
                    "      ถึง : " & TxtCodeend.Text & _
                    "     ประเภทสินค้า : " & Txtcode3.Text & "-" & LabelDes1.Text & _
                    "     สถานะการตัดสต๊อก : " & ComboCar_stockend.Text & " "
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Expiry-month report: there is no stock-status filter. Cars are selected by
            ' Car_expmonth and ordered by Car_code rather than by machine number.
            If RadioButton6.Checked = True Then '// วันหมดอายุ

                myReportPath = myModule.myReportPath & "\Rep_carstockbyexpmonth.mrt"

                With myConn
                    If .State = ConnectionState.Open Then .Close() 'จบการเชื่อมต่อ
                    .ConnectionString = myStrConn
                    .Open()
                End With 'สร้างเชื่อมต่อใหม่
                sql = " Select  Car.* , Car_part As Artitles, Car_part As Arnames  "
                sql = sql & " From Car  Where Car_machineno ='Blank'"
                da = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ds = New DataSet 'จองที่ว่างในหน่วยความจำ
                da.Fill(ds, "Car")

                Dim tblCar = ds.Tables("Car")
                Dim Row As DataRow
                Dim i As Integer

                sql = "Select  * From Car    "
                sql = sql & " Where Car_expmonth=? "
                sql = sql & " Order By Car_code"
                da1 = New OleDb.OleDbDataAdapter(sql, myConn) ' คำสั่งคิวรี่
                ' The first two characters of the month combo are the key, so its entries must
                ' start with a two-character month value; a text beginning "03" is matched as
                ' "03".
                da1.SelectCommand.Parameters.AddWithValue("?", Mid(ComboMonth.Text, 1, 2))
                ds1 = New DataSet 'จองที่ว่างในหน่วยความจำ
                da1.Fill(ds1, "Car")
                GridControl.DataSource = ds1.Tables("Car")
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    Row = tblCar.NewRow()
                    Row("Car_machineno") = GridView.GetFocusedRowCellValue("Car_machineno")
                    Row("Car_tankno") = GridView.GetFocusedRowCellValue("Car_tankno")
                    Row("Car_regno") = GridView.GetFocusedRowCellValue("Car_regno")
                    Row("Car_brand") = GridView.GetFocusedRowCellValue("Car_brand")
                    Row("Car_part") = GridView.GetFocusedRowCellValue("Car_part")
                    Row("Car_model") = GridView.GetFocusedRowCellValue("Car_model")
                    Row("Car_color") = GridView.GetFocusedRowCellValue("Car_color")
                    Row("Car_modelyear") = GridView.GetFocusedRowCellValue("Car_modelyear")
                    Row("Car_gegis") = GridView.GetFocusedRowCellValue("Car_gegis")
                    Row("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Row("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then  'กรณี เอาชื่อ Artitle + Arname เลย กับกรณีไม่ใช่1
                        sql = "Select  *  From Arcardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                        myDr.Close()
                    Else
                        sql = "Select  *  From Loancardhead "
                        sql = sql & " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", "" & GridView.GetFocusedRowCellValue("Refproduct"))
                        End With
                        myDr = cmd.ExecuteReader 'อ่านข้อมูลใส่myDR
                        myDr.Read()
                        If myDr.HasRows = True Then
                            Row("Arnames") = myDr.Item("Artitle") & " " & myDr.Item("Arname")
                        Else
                            Row("Arnames") = ""
                        End If
                    End If
                    myDr.Close()
                    Row("Totalcost") = GridView.GetFocusedRowCellValue("Totalcost")
                    Row("Totalprice") = GridView.GetFocusedRowCellValue("Totalprice")
                    Row("Car_locationdes") = GridView.GetFocusedRowCellValue("Car_locationdes")
                    ' Only this branch also carries the expiry day and month into the report rows.
                    Row("Car_expday") = GridView.GetFocusedRowCellValue("Car_expday")
                    Row("Car_expmonth") = GridView.GetFocusedRowCellValue("Car_expmonth")
                    tblCar.Rows.Add(Row)
                    GridView.MoveNext()
                Next

                myGroupName = "Car"
                ' ShowCondition quotes the whole combo text, not just the two-character key.
                ShowCondition = "เดือนที่ครบกำหนด : " & ComboMonth.Text & " "
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' All-stock summary: Car rows with status 'N', grouped by product type, brand, model
            ' and colour. Each group carries its summed cost and price, and Cal_Code counts the
            ' group's rows that have a non-null Car_code. No input is read, so ShowCondition is a
            ' single space.
            If RadioButton7.Checked = True Then '// ทั้งหมด
                myReportPath = myModule.myReportPath & "\Rep_carstockbyall.mrt"

                sql = "Select Car_code, Car_part, Car_brandcode, Car_brand,Car_model,Car_color, "
                sql = sql & " SUM(Totalcost) AS Totalcost, SUM(Totalprice) AS Totalprice, "
                sql = sql & " COUNT(Car_code) AS Cal_Code FROM  Car "
                sql = sql & " Where Car_stock = 'N' "
                sql = sql & " Group By Car_code, Car_part, Car_brandcode, Car_brand,Car_model,Car_color"
                sql = sql & " Order By Car_code"

                myGroupName = "Car"
                ShowCondition = " "
                ' Fill uses the connection opened at the top of the method, and it would open the
                ' connection itself if it were closed.
                da = New OleDb.OleDbDataAdapter(sql, myConn)
                ds = New DataSet
                da.Fill(ds, myGroupName)
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                'เรียกตัวแปร stimul ใช้งาน
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Occupant report: the code is validated through ShowData, the Arhistory lookup for
            ' RadioButton8, and then the View_carown rows whose Personocc equals it are read. The
            ' table is named View_carown, so the report receives its data under that name, not
            ' Car.
            If RadioButton8.Checked = True Then '// รหัสผู้ครอบครอง
                If TxtCodebegin.Text = "" Then LabelDes.Text = "" Else ShowData(TxtCodebegin.Text)
                myReportPath = myModule.myReportPath & "\Rep_carstockbyocc.mrt"

                sql = "SELECT * FROM  View_carown "
                sql = sql & " Where Personocc=? "
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
                ShowCondition = "รหัสผู้ครอบครอง : " & TxtCodebegin.Text & "-" & LabelDes.Text & " "

                da = New OleDb.OleDbDataAdapter(sql, myConn)
                da.SelectCommand.Parameters.AddWithValue("?", TxtCodebegin.Text)
                ds = New DataSet
                da.Fill(ds, myGroupName)
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Owner-name report: a contains match on Ownname in View_carown, using the same %
            ' wrapping as the model report, so an empty box matches every non-null name.
            If RadioButton9.Checked = True Then '// ชื่อเจ้าของรถ
                myReportPath = myModule.myReportPath & "\Rep_carstockbyownname.mrt"

                sql = "SELECT * FROM  View_carown "
                sql = sql & " Where Ownname Like ? "
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
                ShowCondition = "ชื่อเจ้าของรถ : " & Txtname.Text & " "

                da = New OleDb.OleDbDataAdapter(sql, myConn)
                da.SelectCommand.Parameters.AddWithValue("?", "%" & Txtname.Text & "%")
                ds = New DataSet
                da.Fill(ds, myGroupName)
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If

            ' Same as the owner-name report, but the text is matched against the Givename column.
            If RadioButton10.Checked = True Then '// ชื่อผู้ฝาก
                myReportPath = myModule.myReportPath & "\Rep_carstockbygivename.mrt"

                sql = "SELECT * FROM  View_carown "
                sql = sql & " Where Givename Like ? "
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
                ShowCondition = "ชื่อผู้ฝาก : " & Txtname.Text & " "

                da = New OleDb.OleDbDataAdapter(sql, myConn)
                da.SelectCommand.Parameters.AddWithValue("?", "%" & Txtname.Text & "%")
                ds = New DataSet
                da.Fill(ds, myGroupName)
                If ds.Tables(myGroupName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rpt.ScriptLanguage = StiReportLanguageType.Vb
                rpt.Load(myReportPath)
                rpt.Compile()
                rpt("Companyname") = myCompanyName
                rpt("Printname") = myUserName
                rpt("ShowCondition") = ShowCondition
                rpt.RegData(ds)
                rpt.Show()
                myConn.Close()
            End If


        Catch ex As Exception
            ' A failure in any branch, such as a missing .mrt file or a column absent from a query
            ' result, ends the whole method here with a message. If the failure comes before Show,
            ' no preview opens.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs after success, after failure and after every Exit Sub above, so the cursor is
            ' reset and myConn closed in each case.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the checked report's template in the report designer. Each block only picks the
    ''' template file, a query over the whole Car table or View_carown, and the table name. The
    ''' designer then gets unfiltered rows under the same table name that PrintData registers.
    ''' Unlike PrintData, the template is not compiled and no variables are set.
    ''' </summary>
    Private Sub DesignReport()
        ' The check comes before the Try, so a refused design skips the cursor change and the
        ' connection handling.
        If mCandesign = False Then Exit Sub
        Dim rpt As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
        Try
            Dim myReportPath As String
            Dim sql As String
            Dim myGroupName As String
            Dim da As OleDb.OleDbDataAdapter
            Dim ds As DataSet
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbycode.mrt"
                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton2.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbybrand.mrt"
                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton3.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbymodel.mrt"

                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton4.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbylocation.mrt"

                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton5.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbyregno.mrt"

                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton6.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbyexpmonth.mrt"

                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton7.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbyall.mrt"

                sql = "Select * From Car"
                sql = sql & " Order By Car_machineno"
                myGroupName = "Car"
            End If
            If RadioButton8.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbyocc.mrt"

                ' The occupant and name reports read the View_carown view, which matches the table
                ' name PrintData registers for them.
                sql = "Select * From View_carown"
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
            End If
            If RadioButton9.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbyownname.mrt"

                sql = "Select * From View_carown"
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
            End If
            If RadioButton10.Checked = True Then
                myReportPath = myModule.myReportPath & "\Rep_carstockbygivename.mrt"

                sql = "Select * From View_carown"
                sql = sql & " Order By Car_machineno"
                myGroupName = "View_carown"
            End If


            ' Fill reads every row of the chosen source, so opening the designer against a large
            ' Car table loads all of it.
            da = New OleDb.OleDbDataAdapter(sql, myConn)
            ds = New DataSet
            da.Fill(ds, myGroupName)

            rpt.ScriptLanguage = StiReportLanguageType.Vb
            rpt.Load(myReportPath)
            rpt.RegData(ds)
            ' Design opens the designer on the loaded template, with ds registered as its data.
            rpt.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the current user's rights for this form from Permission, keyed by myModule.myUserCode
    ''' and the form's Name. On a match, the three flags take the row's values and the print and
    ''' design toolbar items are disabled where access is refused. With no row, the flags keep their
    ''' True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        ' Me.Name is the form's design-time name, so Permission rows must use exactly that name,
        ' and renaming the form changes the key.
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mySQL As String = "Select * From Permission " _
                & "Where Personcode=? "
            mySQL = mySQL & "And Formname=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' "" & turns a Nothing user code into an empty string, so the query looks for a
                ' row with an empty Personcode.
                .Parameters.AddWithValue("?", "" & myModule.myUserCode)
                .Parameters.AddWithValue("?", myFormname)
            End With
            Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
            ' Only the first matching row counts. CBool raises on a null flag, and the Catch
            ' reports it; flags assigned before the null one keep their new values.
            mydr.Read()
            If mydr.HasRows = True Then
                mCanopen = CBool(mydr.Item("Canopen"))
                mCanprint = CBool(mydr.Item("Canprint"))
                mCandesign = CBool(mydr.Item("Candesign"))

                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                ' A False mCanopen only closes the shared connection here; the form itself stays
                ' open.
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Layout for the product-type report: one code box with a lookup button, and the stock-status
    ''' combo reset to its first entry. Like the other Click handlers, it clears the inputs its
    ''' report reads when the type is switched.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = "" : TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = True : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = False : Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False

    End Sub
    ''' <summary>
    ''' Brand report: the same controls as the product-type report with a different caption;
    ''' BtnSeekBegin then opens the brand lookup.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True : LabelBegin.Text = "ยี่ห้อสินค้า"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = "" : TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = True : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = False : Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' Model report: the code box and its button are hidden, the free-text box Txtname is cleared
    ''' and shown, and LabelBegin serves as its caption.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True : LabelBegin.Text = "รุ่นสินค้า"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = False : BtnSeekBegin.Visible = False
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = "" : TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = True : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = False : Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Text = "" : Txtname.Visible = True
    End Sub

    ''' <summary>
    ''' Location report: two code boxes, each with a lookup button. The stock combo is hidden
    ''' because PrintData fixes the status to 'N' for this report, but its index is still reset.
    ''' </summary>
    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "สถานที่เก็บ"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "ประเภทสินค้า"
        TxtCodeend.Text = "" : TxtCodeend.Visible = True : BtnSeekEnd.Visible = True
        ComboCar_stock.Visible = False : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = False : Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' The registration report uses all three boxes: a plate range typed into the first two, with
    ''' their lookup buttons hidden, and a product type with a lookup in Txtcode3. It also shows the
    ''' second stock combo, ComboCar_stockend, which PrintData reads instead of ComboCar_stock.
    ''' </summary>
    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่เลขทะเบียน"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = False
        LabelEnd.Visible = True
        LabelEnd.Text = "ถึง"
        TxtCodeend.Text = "" : TxtCodeend.Visible = True : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False : ComboCar_stock.SelectedIndex = 0
        Label3.Visible = True : Label3.Text = "ประเภทสินค้า"
        Label4.Visible = True : Label4.Text = "สถานะการตัดสต๊อก"
        Txtcode3.Text = "" : Txtcode3.Visible = True : BtnSeek3.Visible = True
        ComboCar_stockend.Visible = True : ComboCar_stockend.SelectedIndex = 0
        ComboMonth.Visible = False
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' Expiry-month report: only the month combo is shown, set to its first entry. TxtCodebegin is
    ''' hidden but not cleared, and this report does not read it.
    ''' </summary>
    Private Sub RadioButton6_Click(sender As Object, e As EventArgs) Handles RadioButton6.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ประจำเดือน"
        TxtCodebegin.Visible = False : BtnSeekBegin.Visible = False
        LabelEnd.Visible = False
        TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False
        Label3.Visible = False
        Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = True : ComboMonth.SelectedIndex = 0
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' The all-stock report takes no input, so every input control is hidden; the caption text set
    ''' here is never visible.
    ''' </summary>
    Private Sub RadioButton7_Click(sender As Object, e As EventArgs) Handles RadioButton7.Click
        LabelBegin.Visible = False
        LabelBegin.Text = "ประจำเดือน"
        TxtCodebegin.Visible = False : BtnSeekBegin.Visible = False
        LabelEnd.Visible = False
        TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False
        Label3.Visible = False
        Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' Occupant report: one code box with the Arhistory lookup, and no stock filter.
    ''' </summary>
    Private Sub RadioButton8_Click(sender As Object, e As EventArgs) Handles RadioButton8.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "รหัสผู้ครอบครอง"
        TxtCodebegin.Text = "" : TxtCodebegin.Visible = True : BtnSeekBegin.Visible = True
        LabelEnd.Visible = False
        TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False
        Label3.Visible = False
        Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Visible = False
    End Sub

    ''' <summary>
    ''' Owner-name report: Txtname is cleared and shown for the contains match, and the code boxes
    ''' are hidden.
    ''' </summary>
    Private Sub RadioButton9_Click(sender As Object, e As EventArgs) Handles RadioButton9.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ชื่อเจ้าของรถ"
        TxtCodebegin.Visible = False : BtnSeekBegin.Visible = False
        LabelEnd.Visible = False
        TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False
        Label3.Visible = False
        Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Text = "" : Txtname.Visible = True
    End Sub

    ''' <summary>
    ''' Same layout as the owner-name report; PrintData matches the text against Givename instead.
    ''' </summary>
    Private Sub RadioButton10_Click(sender As Object, e As EventArgs) Handles RadioButton10.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ชื่อผู้ฝาก"
        TxtCodebegin.Visible = False : BtnSeekBegin.Visible = False
        LabelEnd.Visible = False
        TxtCodeend.Visible = False : BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = False
        Label3.Visible = False
        Label4.Visible = False : Txtcode3.Visible = False
        ComboCar_stockend.Visible = False : BtnSeek3.Visible = False
        ComboMonth.Visible = False
        Txtname.Text = "" : Txtname.Visible = True
    End Sub

    ''' <summary>
    ''' Same effect as pressing F9, which KeyDown also maps to Me.Close.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
