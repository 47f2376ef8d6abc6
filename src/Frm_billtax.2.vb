' The form's handlers run a tax bill entry screen. Keys move focus or trigger save, cancel, clear,
' print, report design and close. On load it reads the signed-in user's permission row for this
' form and disables toolbar buttons to match, then resets the inputs. Saving looks up the document
' number in Billtaxhead and sends the work to adding or editing. All database access goes through
' the shared connection myConn, which each method reopens from myStrConn and closes, except
' SaveLog, which uses it as the caller left it.
Imports System.Data.OleDb

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    Private Sub Frm_billtax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send Tab to move focus forward, and Up sends Shift+Tab to move back.
        ' The F-keys run the same routines as the toolbar buttons.
        If e.KeyCode = Keys.Enter Then '----Enter----
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            CancelData()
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

    Private Sub Frm_billtax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into Tab, so the carriage return is marked handled here
        ' and is not passed on to the focused control.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub


    Private Sub Frm_billtax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnSeekDoc, "ค้นหาเอกสาร")
        ToolTip.SetToolTip(BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
        ToolTip.SetToolTip(BtnSeekUser, "ค้นหาข้อมูลพนักงาน")
        ToolTip.SetToolTip(BtnAddDetail, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnDeleteDatail, "ลบรายการ")

        ' Permissions are read before ClearText so that buttons are disabled before the user can
        ' act.
        CleckPermission()
        ClearText()
    End Sub

    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim mFormname As String = Me.Name

        Try
            With myConn
                ' Closing first means a connection left open by another routine does not make Open
                ' throw.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim strSql As String = "Select * From Permission Where Personcode=? "
            strSql = strSql & "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' OleDb binds ? placeholders by position, so these must be added in the same order
                ' as in the SQL. If(...,"") sends an empty string in place of Nothing.
                .Parameters.AddWithValue("@Personcode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            End With

            Dim readData As OleDbDataReader
            readData = cmd.ExecuteReader
            With readData
                .Read()
                ' With no matching row nothing is assigned, so the m permission flags and button
                ' states stay as they were.
                If .HasRows = True Then
                    mCanopen = CBool(readData.Item("Canopen"))
                    mCanadd = CBool(readData.Item("Canadd"))
                    mCanedit = CBool(readData.Item("Canedit"))
                    mCandelete = CBool(readData.Item("Candelete"))
                    mCanprint = CBool(readData.Item("Canprint"))
                    mCandesign = CBool(readData.Item("Candesign"))

                    ' Save is disabled only when both add and edit are denied, which matches the
                    ' early return in SaveData.
                    If mCanadd = False And mCanedit = False Then
                        ToolStripSave.Enabled = False
                    End If
                    If mCandelete = False Then
                        ToolStripDel.Enabled = False
                    End If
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
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' mChkLoop is false while every field is reset and is set back to true only after the grid
        ' is rebound.
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtContractno.Text = ""
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        ComboTaxtype.SelectedIndex = 0
        ' The tax rate starts from the shared default myTaxrate rather than zero.
        TxtTaxrate.Value = myTaxrate
        TxtTotalpay.Value = 0
        TxtTotalreduce.Value = 0
        TxtReduceclose.Value = 0
        TxtTotalamount.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtTotalall.Value = 0
        TxtUsercode.Text = myUserCode
        TxtUsername.Text = myUserName
        TxtComments.Text = ""
        SetTemp()       '---Temp รายการ---'
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    Private Sub SetTemp()
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            ' myConn is replaced with a new connection object here, unlike the other routines,
            ' which reuse it.
            myConn = New OleDbConnection(myStrConn)

            myConn.Open()
            ' Filtering on Docno 'Blank' loads Billtaxdetail's columns into a DataTable for the
            ' grid. The grid holds no rows unless a stored row really has that document number.
            Dim strSql As String = "Select * From Billtaxdetail  Where Docno='Blank'"
            Dim da As New OleDbDataAdapter(strSql, myConn)
            Dim ds As New DataSet
            ds.Clear()
            da.Fill(ds, "Billtaxdetail")
            GridControlDetail.DataSource = ds.Tables("Billtaxdetail")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()

        Try
            ' This returns before the connection is touched, so a user who can neither add nor
            ' edit gets no message.
            If mCanadd = False And mCanedit = False Then Return

            Dim cmd As New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim strSql As String = "Select * From Billtaxhead Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            Dim readData As OleDbDataReader
            readData = cmd.ExecuteReader
            With readData
                ' Read then HasRows decides the path. For example, if TxtDocno is "B001" and
                ' Billtaxhead already holds B001, EditData runs. Otherwise AddData runs.
                .Read()
                If .HasRows = False Then
                    ' The reader is closed before AddData or EditData because an OleDb connection
                    ' cannot run another command while a reader is open on it.
                    .Close()
                    AddData()   '-----ยังไม่เคยบันทึกข้อมูล ---
                Else
                    .Close()
                    EditData()  '----เคยบันทึกแล้ว----
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally closes myConn after AddData or EditData returns, and also after an error.
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' SaveLog writes one Programlog row on myConn inside the caller's transaction Trx. It neither
    ''' opens nor closes the connection and catches no exceptions, so errors reach the caller.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim cmd As New OleDbCommand

        'Rem บันทึกข้อมูลบันทึกความเคลื่อนไหว(log file)
        Dim strSql As String = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        strSql = strSql & " Values (?,"
        strSql = strSql & "?,"
        strSql = strSql & "?,"
        ' The date and time are joined into the SQL as quoted text from CheckDate and Timenow, so
        ' only the five ? values below are parameters.
        strSql = strSql & "'" & CheckDate(Date.Now) & "',"
        strSql = strSql & "'" & Timenow() & "',"
        strSql = strSql & "?,"
        strSql = strSql & "?)"

        With cmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", If(Me.Text, ""))
            .Parameters.AddWithValue("@Formname", If(Me.Name, ""))
            ' Refdoc records the contract number, not the document number.
            .Parameters.AddWithValue("@Refdoc", If(TxtContractno.Text, ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventtype, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .ExecuteNonQuery()
        End With
    End Sub

End Class
