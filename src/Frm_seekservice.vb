' Runs a search over service documents and lets the user pick one. Four radio-button modes choose
' the filter: name, contract number or document number matched as a substring, or a date range.
' SeekData fills the header grid from Servicehead and the detail grid from View_service. Clicking
' a row in either grid re-queries the other grid by that row's Docno. Double-clicking a row stores
' its Docno in the shared myFormParameterStrA and closes the form. Every query closes and reopens
' the shared myConn from myStrConn.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Public Class Frm_seekservice

    Private Sub Frm_seekservice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' The parameter is cleared on load, so after the form closes it holds a Docno only if a
        ' row was double-clicked.
        myFormParameterStrA = ""
        Call ClearText()
        ' When mySeekauto is "Y", the search runs at once with mode 1 and empty text, and the "%%"
        ' pattern lists every row.
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up moves it back by sending Shift+Tab.
    ''' F4 clears the criteria, F7 searches and F9 closes the form.
    ''' </summary>
    Private Sub Frm_seekservice_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_seekservice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it does not reach the focused control after the
        ' KeyDown handler has turned the key into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        Dim mySQL As String = ""        'ประกาศตัวแปร SQL สำหรับให้ Select ขื้อมูล
        Dim mySQL2 As String = ""        'ประกาศตัวแปร SQL สำหรับให้ Select ขื้อมูล
        Dim CmdA As New OleDbCommand    'ประกาศ Command Object
        Dim AdapterA As OleDbDataAdapter  'ประกาศ Adapter
        Dim AdapterB As OleDbDataAdapter  'ประกาศ Adapter
        Dim myDataSet As DataSet     'ประกาศตัวแปร myDataSet

        If RadioButton1.Checked Then
            mySQL = "Select * From Servicehead Where Arname Like ? "
            mySQL += " Order By Docno"
            mySQL2 = "Select * From View_service   Where Arname Like ? "
            mySQL2 += " Order By Docno"
        End If

        If RadioButton2.Checked Then
            mySQL = "Select * From Servicehead Where  Contractno Like ? "
            mySQL += " Order By Docno"
            mySQL2 = "Select * From View_service   Where  Contractno  Like ? "
            mySQL2 += " Order By Docno"
        End If

        If RadioButton3.Checked Then
            ' In date mode the header query filters on a fixed Docno value rather than the search
            ' text. The date range applies only to the View_service query, which is ordered by
            ' Days instead of Docno.
            mySQL = "Select * From Servicehead  Where Docno='XXBLANKXX' "
            ' The dates are built into the SQL text through SeekDate, so this query has no
            ' placeholder. That is why no parameter is added below in this mode.
            mySQL2 = "Select * From View_service  Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQL2 += " And " & SeekDate(TxtEndday.DateTime) & " "
            mySQL2 += " Order By Days"
        End If

        If RadioButton4.Checked Then
            mySQL = "Select * From Servicehead Where Docno Like ? "
            mySQL += " Order By Docno"
            mySQL2 = "Select * From View_service  Where Docno Like ? "
            mySQL2 += " Order By Docno"
        End If


        Try
            'เปิดการเชื่อมต่อฐานข้อมูล
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'ดึงข้อมูลจาก dbName            
            AdapterA = New OleDbDataAdapter(mySQL, myConn)
            ' The search text is wrapped in % for a contains-match. For example, "A12" becomes
            ' "%A12%", which matches "XA123". Empty text becomes "%%" and matches every non-null
            ' value.
            If Not RadioButton3.Checked Then AdapterA.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            myDataSet = New DataSet
            AdapterA.Fill(myDataSet, "Servicehead")
            GridControl.DataSource = myDataSet.Tables("Servicehead")

            'ดึงข้อมูลจาก dbName            
            AdapterB = New OleDbDataAdapter(mySQL2, myConn)
            If Not RadioButton3.Checked Then AdapterB.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            ' The detail rows are added to the same DataSet as a second table, and each grid is
            ' bound to its own table by name.
            AdapterB.Fill(myDataSet, "Servicedetail")
            GridControlDetail.DataSource = myDataSet.Tables("Servicedetail")

            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to mode 1. The visibility lines repeat what RadioButton1_CheckedChanged
    ''' does, because that event does not fire when RadioButton1 is already checked.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Visible = False
        Label3.Visible = False

        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the focused header row's Docno for the caller and closes the form. If reading or
    ''' converting the cell throws, the exception is swallowed and the form stays open.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Docno"))
            Me.Close()
        Catch
        End Try
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Visible = False
        Label3.Visible = False
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Visible = False
        Label3.Visible = False
    End Sub
    ''' <summary>
    ''' Date mode hides the text box, shows both date pickers with their labels and sets both
    ''' pickers to the current moment. A search made right away therefore covers only the current
    ''' day.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Text = "ตั้งแต่วันที่"
        Label3.Text = "ถึงวันที่"
        Label2.Visible = True
        Label3.Visible = True

    End Sub
    ''' <summary>
    ''' Text mode again, and it also resets both date pickers to now, so date mode later starts from
    ''' the current day.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the details of the clicked header row by reloading the detail grid with View_service
    ''' rows whose Docno equals the focused row's. This replaces whatever SeekData bound there.
    ''' Convert.ToString turns a missing or null cell into an empty string, so with no focused row
    ''' the query looks for an empty Docno and the grid ends up empty.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Dim mySQL As String = ""        'ประกาศตัวแปร SQL สำหรับให้ Select ขื้อมูล
        Dim CmdB As New OleDbCommand    'ประกาศ Command Object
        Dim AdapterB As OleDbDataAdapter  'ประกาศ Adapter
        Dim myDataSet As DataSet     'ประกาศตัวแปร myDataSet

        Try
            mySQL = ""
            CmdB = New OleDbCommand
            mySQL = "Select * From View_service  Where Docno=? "
            mySQL += " Order By Docno"
            'เปิดการเชื่อมต่อฐานข้อมูล
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'ดึงข้อมูลจาก dbName            
            AdapterB = New OleDbDataAdapter(mySQL, myConn)
            ' An exact match with no wildcards, unlike the substring search in SeekData.
            AdapterB.SelectCommand.Parameters.AddWithValue("@Docno", Convert.ToString(GridView.GetFocusedRowCellValue("Docno")))
            myDataSet = New DataSet
            AdapterB.Fill(myDataSet, "View_service")
            GridControlDetail.DataSource = myDataSet.Tables("View_service")
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The reverse of GridView_Click. It rebinds the header grid to the Servicehead row whose Docno
    ''' matches the focused detail row. The connection is reset twice before the query, and each
    ''' time it is closed first if still open.
    ''' </summary>
    Private Sub GridViewDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.Click
        Dim mySQL As String = ""        'ประกาศตัวแปร SQL สำหรับให้ Select ขื้อมูล
        Dim CmdB As New OleDbCommand    'ประกาศ Command Object
        Dim AdapterB As OleDbDataAdapter  'ประกาศ Adapter
        Dim myDataSet As DataSet     'ประกาศตัวแปร myDataSet

        Try
            mySQL = ""
            CmdB = New OleDbCommand
            'เปิดการเชื่อมต่อฐานข้อมูล
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Servicehead  Where Docno=? "
            mySQL += " Order By Docno"
            'เปิดการเชื่อมต่อฐานข้อมูล
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'ดึงข้อมูลจาก dbName            
            AdapterB = New OleDbDataAdapter(mySQL, myConn)
            AdapterB.SelectCommand.Parameters.AddWithValue("@Docno", Convert.ToString(GridViewDetail.GetFocusedRowCellValue("Docno")))
            myDataSet = New DataSet
            AdapterB.Fill(myDataSet, "Servicehead")
            GridControl.DataSource = myDataSet.Tables("Servicehead")
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same selection as the header grid's double-click, so a document can be picked from either
    ''' grid.
    ''' </summary>
    Private Sub GridViewDetail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.DoubleClick
        Try
            myFormParameterStrA = CStr(GridViewDetail.GetFocusedRowCellValue("Docno"))
            Me.Close()
        Catch
        End Try
    End Sub
End Class
