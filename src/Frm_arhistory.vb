' Keeps one record per ID card in the Arhistory table through a single Windows form. A card number
' is typed in or picked from a seek dialog, its row is looked up and its columns are copied into
' the controls; saving then inserts or updates that row depending on whether it already exists.
' Every database step closes the shared connection myConn, reopens it from myStrConn and closes it
' again, so no method relies on a connection left open by another. Add, edit, delete, print and
' design each write a Programlog row through SaveLog on an open transaction; for add, edit and
' delete that transaction also carries the data change. Permission flags loaded at start-up gate
' each action and the matching toolbar buttons.
Imports Stimulsoft.Report
Imports System.Data.OleDb

Public Class Frm_arhistory
    ''' <summary>
    ''' Action permissions for the current user on this form. They start True, so every action stays
    ''' allowed when no Permission row exists, and CleckPermission overwrites them from the
    ''' database.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

#Region "Handles"
    ''' <summary>
    ''' Keyboard shortcuts. Enter and Down move to the next control by sending Tab, and Up moves
    ''' back by sending Shift+Tab. F2, F3, F4, F5, F6 and F9 run save, delete, clear, print, design
    ''' and close. The form sees keys aimed at its child controls only when its KeyPreview property
    ''' is on.
    ''' </summary>
    Private Sub Frm_arhistory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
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

    Private Sub Frm_arhistory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled after KeyDown has already turned the key into a
        ' Tab, so no control also acts on the carriage return.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_arhistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekIDCard, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekCardtype, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnCopy1, "คัดลอกตามที่อยู่ที่ติดต่อได้")
        ToolTip.SetToolTip(BtnCopy2, "คัดลอกตามที่อยู่ที่ติดต่อได้")
        ToolTip.SetToolTip(BtnOpenPhotopath, "เลือกแฟ้ม")
        ToolTip.SetToolTip(BtnOpenMappath, "เลือกแฟ้ม")
        ' Permissions load before ClearText, so the toolbar state is set before the user can act.
        ' ClearText then resets every field and puts focus on the card number.
        CleckPermission()
        ClearText()
    End Sub
#End Region

#Region "CleckPermission"
    ''' <summary>
    ''' Reads one Permission row keyed by the user code and this form's Name, and copies its six
    ''' flags into the fields. With no matching row the flags keep their True defaults and no button
    ''' is disabled. Save is disabled only when both add and edit are denied, because SaveData can
    ''' route to either of them.
    ''' </summary>
    Private Sub CleckPermission()
        '------------------------------------------------------------
        '[เพิ่ม]=Canopen, Canadd, Canedit, Candelete, Canprint, Candesign
        '------------------------------------------------------------
        Dim mCmd As New OleDbCommand
        Dim mStrSelect As String
        Dim mtable As String = Me.Name
        Dim DR As OleDbDataReader

        Try
            ' Closing first and then resetting ConnectionString gives a freshly opened connection
            ' each time; ConnectionString can only be changed while the connection is closed.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The ? placeholders are positional under OleDb, so parameters must be added in the
            ' same order as the placeholders appear. The @names are not used for binding.
            mStrSelect = "Select * From Permission Where Personcode=? "
            mStrSelect &= "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSelect
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mtable)
                DR = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows reports whether the query returned any
            ' row at all, regardless of the Read before it.
            DR.Read()
            If DR.HasRows Then
                mCanopen = DR("Canopen") : mCanadd = DR("Canadd") : mCanedit = DR("Canedit") : mCandelete = DR("Candelete") : mCanprint = DR("Canprint") : mCandesign = DR("Candesign")
                If (Not mCanadd) And (Not mCanedit) Then : ToolStripSave.Enabled = False : End If
                If (Not mCandelete) Then : ToolStripDel.Enabled = False : End If
                If (Not mCanprint) Then : ToolStripPrint.Enabled = False : End If
                If (Not mCandesign) Then : ToolStripDesign.Enabled = False : End If
                '---------------------------------------------------------------------
                ' ✸ กรณีที่เปิดฟอร์มไม่ได้
                If (Not mCanopen) Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "ToolStripClear.Click"
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to a blank record. Pictures are disposed before being dropped because
    ''' Image.FromFile keeps its source file locked until the image is disposed. Dates reset to
    ''' today, numeric boxes to zero and each combo to its first item, which needs at least one item
    ''' in each list. Focus and the first tab are restored last so the next entry starts at the card
    ''' number.
    ''' </summary>
    Private Sub ClearText()
        If Not Picture.Image Is Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        If Not InstallMap.Image Is Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If

        TxtIDCard.Text = ""
        TxtCardtype.Text = ""
        TxtCarddes.Text = ""
        TxtCardexp.DateTime = Date.Now
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtArnickname.Text = ""
        TxtArbirthday.DateTime = Date.Now
        TxtArage.Value = System.Decimal.Zero
        ComboArmarriestatus.SelectedIndex = 0
        TxtArmarrietitle.Text = ""
        TxtArmarriename.Text = ""
        TxtArchild.Value = System.Decimal.Zero
        TxtAroccupation.Text = ""
        TxtArsalary.Value = System.Decimal.Zero
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""
        TxtAraddr1_raw.Text = ""
        TxtAraddr2_raw.Text = ""
        TxtAraddr1_office.Text = ""
        TxtAraddr2_office.Text = ""
        TxtArtel_office.Text = ""
        TxtArfax_office.Text = ""
        ComboArhome.SelectedIndex = 0
        ComboArlevel.SelectedIndex = 0
        TxtPhotopath.Text = ""
        TxtMappath.Text = ""
        TxtSMS.Text = ""


        TxtIDCard.Focus()
        TabControl1.SelectedTab = TabPage1
    End Sub

#End Region

#Region "SaveLog"
    ''' <summary>
    ''' Appends one Programlog row describing the current action. It records the form caption and
    ''' Name, the card number as it stands at the call, the current date through CheckDate, the time
    ''' through Timenow, the one-letter event code and the user code. The command runs on myConn
    ''' inside Trx, so the caller must have the connection open and the transaction started, and the
    ''' log row commits or rolls back with the caller's work. The codes used here are A add, E edit,
    ''' D delete, P print and S design.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim mCmd As New OleDbCommand
        Dim mStrInsert As String

        mStrInsert = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mStrInsert &= " Values (?,?,?,?,?,?,?)"

        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mStrInsert
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", TxtIDCard.Text)
            .Parameters.AddWithValue("@Days", CheckDate(Date.Now))
            .Parameters.AddWithValue("@Times", Timenow())
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

#End Region

#Region "ToolStripSave.Click"
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Decides between insert and update by looking for an Arhistory row with the typed card
    ''' number: no row goes to AddData, and an existing row goes to EditData. An empty card number
    ''' is then rejected by whichever of the two is chosen. The reader is closed before either call
    ''' because both methods close and reopen the shared connection themselves.
    ''' </summary>
    Private Sub SaveData()
        Dim mCmd As New OleDbCommand
        Dim mStrSelect As String
        Dim DR As OleDbDataReader
        Try
            ' ✸ เพิ่ม แก้ไข
            If (Not mCanadd) And (Not mCanedit) Then
                Exit Sub
            End If
            ' ✸ ตรวจสอบข้อมูล ว่ามีรายการนี้แล้ว หรือไม่
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mStrSelect = "Select * From Arhistory Where IDCard=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrSelect
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                DR = .ExecuteReader
            End With
            ' HasRows only tells whether the card number exists; no column is read here.
            DR.Read()
            If Not DR.HasRows Then
                DR.Close()
                AddData()
            Else
                DR.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' By this point AddData or EditData has already closed the connection; closing an
            ' already closed OleDbConnection does nothing.
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "AddData"
    ''' <summary>
    ''' Inserts a new Arhistory row from every control inside a ReadCommitted transaction, writes
    ''' the A log entry in the same transaction and commits both together. It stops without touching
    ''' the database when add is denied, when the card number is empty or when the user answers No
    ''' to the confirmation.
    ''' </summary>
    Private Sub AddData()
        Dim mCmd As New OleDbCommand
        Dim mTrx As OleDbTransaction
        Dim mStrInsert As String

        If Not mCanadd Then
            Exit Sub
        End If

        If TxtIDCard.Text.Length = 0 Then
            System.Windows.Forms.MessageBox.Show("ไม่มีการป้อนเลขที่บัตร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
        Else
            If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            ' The command must be given this transaction, because OleDb refuses to execute a
            ' command on a connection with a pending transaction unless the command is enlisted in
            ' it.
            mTrx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStrInsert = "Insert Into Arhistory(IDCard,Cardtype,Carddes,Cardexp,Artitle,Arname,Arnickname,Arbirthday,"
            mStrInsert &= " Arage,Armarriestatus,Armarrietitle,Armarriename,Archild,Aroccupation,Arsalary,Araddr1,Araddr2,Artel,Arfax,"
            mStrInsert &= " Armail,Araddr1_raw,Araddr2_raw,Araddr1_office,Araddr2_office,Artel_office,Arfax_office,Arhome,"
            mStrInsert &= " Arlevel,Photopath,Mappath,SMS )"
            ' The 31 AddWithValue calls below must stay in the same order as the column list,
            ' since each binds to the next ? by position.
            mStrInsert &= " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            mCmd.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
            mCmd.Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
            mCmd.Parameters.AddWithValue("@Carddes", TxtCarddes.Text)
            ' Dates pass through CheckDate before binding. Arage, Archild and Arsalary go in as
            ' the Decimal values of their numeric boxes.
            mCmd.Parameters.AddWithValue("@Cardexp", CheckDate(TxtCardexp.DateTime))
            mCmd.Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
            mCmd.Parameters.AddWithValue("@Arname", TxtArname.Text)
            mCmd.Parameters.AddWithValue("@Arnickname", TxtArnickname.Text)
            mCmd.Parameters.AddWithValue("@Arbirthday", CheckDate(TxtArbirthday.DateTime))
            mCmd.Parameters.AddWithValue("@Arage", TxtArage.Value)
            ' Only the first character of the combo text is stored. ShowArhistory subtracts 1 from
            ' the stored value to choose the item, so the round trip works when each item's text
            ' starts with its 1-based position. For example, an item starting with 2 is saved as 2
            ' and reloads as index 1. Arhome and Arlevel follow the same rule.
            mCmd.Parameters.AddWithValue("@Armarriestatus", Mid(ComboArmarriestatus.Text, 1, 1))
            mCmd.Parameters.AddWithValue("@Armarrietitle", TxtArmarrietitle.Text)
            mCmd.Parameters.AddWithValue("@Armarriename", TxtArmarriename.Text)
            mCmd.Parameters.AddWithValue("@Archild", TxtArchild.Value)
            mCmd.Parameters.AddWithValue("@Aroccupation", TxtAroccupation.Text)
            mCmd.Parameters.AddWithValue("@Arsalary", TxtArsalary.Value)
            mCmd.Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
            mCmd.Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
            mCmd.Parameters.AddWithValue("@Artel", TxtArtel.Text)
            mCmd.Parameters.AddWithValue("@Arfax", TxtArfax.Text)
            mCmd.Parameters.AddWithValue("@Armail", TxtArmail.Text)
            mCmd.Parameters.AddWithValue("@Araddr1_raw", TxtAraddr1_raw.Text)
            mCmd.Parameters.AddWithValue("@Araddr2_raw", TxtAraddr2_raw.Text)
            mCmd.Parameters.AddWithValue("@Araddr1_office", TxtAraddr1_office.Text)
            mCmd.Parameters.AddWithValue("@Araddr2_office", TxtAraddr2_office.Text)
            mCmd.Parameters.AddWithValue("@Artel_office", TxtArtel_office.Text)
            mCmd.Parameters.AddWithValue("@Arfax_office", TxtArfax_office.Text)
            mCmd.Parameters.AddWithValue("@Arhome", Mid(ComboArhome.Text, 1, 1))
            mCmd.Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
            mCmd.Parameters.AddWithValue("@Photopath", TxtPhotopath.Text)
            mCmd.Parameters.AddWithValue("@Mappath", TxtMappath.Text)
            mCmd.Parameters.AddWithValue("@SMS", TxtSMS.Text)

            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrInsert
                .Connection = myConn
                .Transaction = mTrx
                .ExecuteNonQuery()
            End With

            ' The log insert shares mTrx, so a failure in either statement reaches the Catch and
            ' both are rolled back.
            SaveLog("A", mTrx)
            mTrx.Commit()

            ' Only the value Y clears the form after saving; any other value keeps the saved
            ' record on screen.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own Try because mTrx is Nothing when the failure came before
            ' BeginTransaction, and the transaction may already have ended. Either error is
            ' ignored.
            Try
                mTrx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "EditData"
    ''' <summary>
    ''' Updates every column of the Arhistory row whose IDCard matches the card number. It uses the
    ''' same permission, empty-number and confirmation gates as AddData and logs E in the same
    ''' transaction. The card number is only the key and is never changed. A number with no row
    ''' updates nothing but still logs and commits.
    ''' </summary>
    Private Sub EditData()
        Dim mCmd As New OleDbCommand
        Dim mTrx As OleDbTransaction
        Dim mStrUpdate As String
        If Not mCanedit Then
            Exit Sub
        End If

        If TxtIDCard.Text.Length = 0 Then
            System.Windows.Forms.MessageBox.Show("ไม่มีการป้อนเลขที่บัตร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
        Else
            If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With
            mTrx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The SQL text and its parameters are built in lockstep, each Set clause followed by
            ' its AddWithValue, so the positional markers stay aligned. IDCard is added last
            ' because its marker sits in the Where clause at the end.
            mStrUpdate = "Update Arhistory Set "
            mStrUpdate &= "Cardtype=?,"
            mCmd.Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
            mStrUpdate &= "Carddes=?,"
            mCmd.Parameters.AddWithValue("@Carddes", TxtCarddes.Text)
            mStrUpdate &= "Cardexp=?,"
            mCmd.Parameters.AddWithValue("@Cardexp", CheckDate(TxtCardexp.DateTime))
            mStrUpdate &= "Artitle=?,"
            mCmd.Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
            mStrUpdate &= "Arname=?,"
            mCmd.Parameters.AddWithValue("@Arname", TxtArname.Text)
            mStrUpdate &= "Arnickname=?,"
            mCmd.Parameters.AddWithValue("@Arnickname", TxtArnickname.Text)
            mStrUpdate &= "Arbirthday=?,"
            mCmd.Parameters.AddWithValue("@Arbirthday", CheckDate(TxtArbirthday.DateTime))
            mStrUpdate &= "Arage=?,"
            mCmd.Parameters.AddWithValue("@Arage", TxtArage.Value)
            mStrUpdate &= "Armarriestatus=?,"
            mCmd.Parameters.AddWithValue("@Armarriestatus", Mid(ComboArmarriestatus.Text, 1, 1))
            mStrUpdate &= "Armarrietitle=?,"
            mCmd.Parameters.AddWithValue("@Armarrietitle", TxtArmarrietitle.Text)
            mStrUpdate &= "Armarriename=?,"
            mCmd.Parameters.AddWithValue("@Armarriename", TxtArmarriename.Text)
            mStrUpdate &= "Archild=?,"
            mCmd.Parameters.AddWithValue("@Archild", TxtArchild.Value)
            mStrUpdate &= "Aroccupation=?,"
            mCmd.Parameters.AddWithValue("@Aroccupation", TxtAroccupation.Text)
            mStrUpdate &= "Arsalary=?,"
            mCmd.Parameters.AddWithValue("@Arsalary", TxtArsalary.Value)
            mStrUpdate &= "Araddr1=?,"
            mCmd.Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
            mStrUpdate &= "Araddr2=?,"
            mCmd.Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
            mStrUpdate &= "Artel=?,"
            mCmd.Parameters.AddWithValue("@Artel", TxtArtel.Text)
            mStrUpdate &= "Arfax=?,"
            mCmd.Parameters.AddWithValue("@Arfax", TxtArfax.Text)
            mStrUpdate &= "Armail=?,"
            mCmd.Parameters.AddWithValue("@Armail", TxtArmail.Text)
            mStrUpdate &= "Araddr1_raw=?,"
            mCmd.Parameters.AddWithValue("@Araddr1_raw", TxtAraddr1_raw.Text)
            mStrUpdate &= "Araddr2_raw=?,"
            mCmd.Parameters.AddWithValue("@Araddr2_raw", TxtAraddr2_raw.Text)
            mStrUpdate &= "Araddr1_office=?,"
            mCmd.Parameters.AddWithValue("@Araddr1_office", TxtAraddr1_office.Text)
            mStrUpdate &= "Araddr2_office=?,"
            mCmd.Parameters.AddWithValue("@Araddr2_office", TxtAraddr2_office.Text)
            mStrUpdate &= "Artel_office=?,"
            mCmd.Parameters.AddWithValue("@Artel_office", TxtArtel_office.Text)
            mStrUpdate &= "Arfax_office=?,"
            mCmd.Parameters.AddWithValue("@Arfax_office", TxtArfax_office.Text)
            mStrUpdate &= "Arhome=?,"
            mCmd.Parameters.AddWithValue("@Arhome", Mid(ComboArhome.Text, 1, 1))
            mStrUpdate &= "Arlevel=?,"
            mCmd.Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
            mStrUpdate &= "Photopath=?,"
            mCmd.Parameters.AddWithValue("@Photopath", TxtPhotopath.Text)
            mStrUpdate &= "Mappath=?,"
            mCmd.Parameters.AddWithValue("@Mappath", TxtMappath.Text)
            ' The last Set clause has no trailing comma, so a column added after it must move the
            ' comma as well.
            mStrUpdate &= "SMS=? "
            mCmd.Parameters.AddWithValue("@SMS", TxtSMS.Text)
            mStrUpdate &= " Where IDCard=?"
            mCmd.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)


            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrUpdate
                .Connection = myConn
                .Transaction = mTrx
                .ExecuteNonQuery()
            End With

            SaveLog("E", mTrx)
            mTrx.Commit()
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                mTrx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "ToolStripDel.Click"
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the current card number after checking that it exists, logs D in the
    ''' same transaction, and then always clears the form. A missing row shows a message and exits
    ''' before any transaction begins; the Finally still closes the connection.
    ''' </summary>
    Private Sub DeleteData()
        Dim mCmd As New OleDbCommand
        Dim mTrx As OleDbTransaction
        Dim mStrDelete As String
        Dim DR As OleDbDataReader

        If Not mCandelete Then
            Exit Sub
        End If

        If TxtIDCard.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่บัตร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
        Else
            If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With
            mStrDelete = "Select * From Arhistory  Where IDCard=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrDelete
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                DR = .ExecuteReader
            End With
            DR.Read()
            If Not DR.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
            Else
                DR.Close()
            End If

            ' The existence check above ran outside any transaction; only the delete and its log
            ' row run inside mTrx.
            mTrx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStrDelete = "Delete From Arhistory "
            mStrDelete &= "Where IDCard=? "

            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrDelete
                .Connection = myConn
                .Transaction = mTrx
                ' The command still holds the IDCard parameter from the select, so it is cleared
                ' and added again to keep exactly one parameter for the single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .ExecuteNonQuery()
            End With

            ' SaveLog reads TxtIDCard, so it must run before ClearText empties that field.
            SaveLog("D", mTrx)
            mTrx.Commit()
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                mTrx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "BtnSeekIDCard.Click"
    ''' <summary>
    ''' Shows the seek dialog modally and, once it closes, loads the card number found in
    ''' myFormParameterStrA. An empty value only clears the pictures, because ShowArhistory disposes
    ''' them before checking the length.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekIDCard.Click
        Dim mForm As New Frm_seekarhistory
        mForm.Location = New Point(159, 101)
        mForm.ShowDialog(Me)
        ShowArhistory(myFormParameterStrA)

        TxtIDCard.Focus()
    End Sub

#End Region

#Region "ShowArhistory"
    ''' <summary>
    ''' Leaving the card number box loads that record when it exists. A number with no row keeps the
    ''' rest of the typed form, apart from the pictures, so a new record can be entered.
    ''' </summary>
    Private Sub TxtIDCard_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDCard.Leave
        If TxtIDCard.Text.Length > 0 Then ShowArhistory(TxtIDCard.Text)
    End Sub

    ''' <summary>
    ''' Loads the Arhistory row for SeekCode into the controls. Pictures are cleared first so no
    ''' image from the previous record survives, even when the lookup finds nothing or fails. Each
    ''' column is assigned directly, so a null column value throws; the Catch reports it and leaves
    ''' the fields loaded up to that column.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        ClearPicture()
        Dim mCmd As New OleDbCommand
        Dim mStrCommand As String
        Dim DR As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then : Exit Sub : End If

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mStrCommand = "Select * From Arhistory Where IDCard=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrCommand
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", SeekCode)
                DR = .ExecuteReader
            End With
            DR.Read()

            If DR.HasRows Then
                TxtIDCard.Text = DR("IDCard")
                TxtCardtype.Text = DR("Cardtype")
                TxtCarddes.Text = DR("Carddes")
                TxtCardexp.DateTime = DR("Cardexp")
                TxtArtitle.Text = DR("Artitle")
                TxtArname.Text = DR("Arname")
                TxtArnickname.Text = DR("Arnickname")
                TxtArbirthday.DateTime = DR("Arbirthday")
                TxtArage.Value = DR("Arage")
                ' The stored code is converted to a number and reduced by 1 to give the combo
                ' index, so a stored 1 selects the first item.
                ComboArmarriestatus.SelectedIndex = DR("Armarriestatus") - 1
                TxtArmarrietitle.Text = DR("Armarrietitle")
                TxtArmarriename.Text = DR("Armarriename")
                TxtArchild.Value = DR("Archild")
                TxtAroccupation.Text = DR("Aroccupation")
                TxtArsalary.Value = DR("Arsalary")
                TxtAraddr1.Text = DR("Araddr1")
                TxtAraddr2.Text = DR("Araddr2")
                TxtArtel.Text = DR("Artel")
                TxtArfax.Text = DR("Arfax")
                TxtArmail.Text = DR("Armail")
                TxtAraddr1_raw.Text = DR("Araddr1_raw")
                TxtAraddr2_raw.Text = DR("Araddr2_raw")
                TxtAraddr1_office.Text = DR("Araddr1_office")
                TxtAraddr2_office.Text = DR("Araddr2_office")
                TxtArtel_office.Text = DR("Artel_office")
                TxtArfax_office.Text = DR("Arfax_office")
                ComboArhome.SelectedIndex = DR("Arhome") - 1
                ComboArlevel.SelectedIndex = DR("Arlevel") - 1
                TxtSMS.Text = DR("SMS")
                ' ✸ เอาไว้แสดงภาพขนาดเล็ก
                TxtPhotopath.Text = DR("Photopath")
                ' An image is loaded only when the path is non-empty and the file exists;
                ' otherwise the picture box stays empty.
                If TxtPhotopath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtPhotopath.Text) Then
                        Picture.Image = System.Drawing.Image.FromFile(TxtPhotopath.Text)
                    ElseIf Not Picture.Image Is Nothing Then
                        Picture.Image.Dispose()
                        Picture.Image = Nothing
                    End If
                End If
                ' ✸ เอาไว้แสดงภาพขนาดใหญ่
                TxtMappath.Text = DR("Mappath")
                If TxtMappath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtMappath.Text) Then
                        InstallMap.Image = System.Drawing.Image.FromFile(TxtMappath.Text)
                    ElseIf Not InstallMap.Image Is Nothing Then
                        InstallMap.Image.Dispose()
                        InstallMap.Image = Nothing
                    End If
                End If
            End If
            DR.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "ToolStripPrint.Click"
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Fills a DataSet with the row for the current card number and shows it through a Stimulsoft
    ''' report, stopping with a message when no row matches. The report file is chosen by calling
    ''' TabPage1.Focus, which tries to give the first tab page focus and returns True on success.
    ''' True picks Rep_arhistory.mrt and False picks Rep_arhistoryMap.mrt, both under myReportPath.
    ''' </summary>
    Private Sub PrintData()
        If Not mCanprint Then
            Exit Sub
        End If

        Dim mAdapter As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim mReportfile As String
        Dim mReport As New StiReport()
        Dim mStrSelect As String
        Dim Trx As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ✸ กำหนดรายงาน
            mStrSelect = "Select * From Arhistory where IDCard=? "
            mAdapter = New OleDbDataAdapter(mStrSelect, myConn)
            mAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
            mDataset = New DataSet
            ' Fill opens and closes the connection only when it finds it closed. Here the
            ' connection is already open, so it stays open.
            mAdapter.Fill(mDataset, "Arhistory")
            If mDataset.Tables("Arhistory").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            Else
                If TabPage1.Focus Then
                    mReportfile = myReportPath & "\Rep_arhistory.mrt"
                Else
                    mReportfile = myReportPath & "\Rep_arhistoryMap.mrt"

                End If
            End If

            ' ✸ บันทึกเหตุการณ์
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With
            ' The P log row is written before the report is shown but committed only after Show
            ' returns without an exception. A report that fails to load, compile or display
            ' therefore leaves no log entry.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("P", Trx)

            ' ✸ เรียกดูรายงาน
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportfile)
            mReport.Compile()
            ' Companyname and Printname are set on the compiled report. RegData then registers the
            ' DataSet, whose table is named Arhistory, as the report's data.
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(mDataset)
            mReport.Show()
            Trx.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "ToolStripDesign.Click"
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the same report-file choice as PrintData, with the current
    ''' record's data registered and the S log code. Unlike PrintData it does not require a matching
    ''' row, so an empty or unknown card number still opens the designer with an empty Arhistory
    ''' table. The report is loaded without compiling.
    ''' </summary>
    Private Sub DesignReport()
        If Not mCandesign Then
            Exit Sub
        End If

        Dim mAdapter As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim mReportfile As String
        Dim mReport As New StiReport()
        Dim mStrSelect As String
        Dim Trx As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ✸ กำหนดรายงาน
            mStrSelect = "Select * From Arhistory where IDCard=? Order By Arname"
            mAdapter = New OleDbDataAdapter(mStrSelect, myConn)
            mAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
            mDataset = New DataSet
            ' As in PrintData, Fill leaves the already open connection open.
            mAdapter.Fill(mDataset, "Arhistory")
            If TabPage1.Focus Then
                mReportfile = myReportPath & "\Rep_arhistory.mrt"
            Else
                mReportfile = myReportPath & "\Rep_arhistoryMap.mrt"
            End If

            ' ✸ บันทึกเหตุการณ์
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' As in PrintData, the S log row commits only if Design returns without an exception.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("S", Trx)

            ' ✸ เรียกดูรายงาน
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportfile)
            mReport.RegData(mDataset)
            mReport.Design()
            Trx.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "BtnSeekCardtype.Click"
    ''' <summary>
    ''' Follows the same pattern as BtnSeek_Click for card types: after the dialog closes, the value
    ''' left in myFormParameterStrA is looked up by ShowCardtype.
    ''' </summary>
    Private Sub BtnSeekCardtype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekCardtype.Click
        Dim mForm As New Frm_seekcardtype
        mForm.Location = New Point(159, 101)
        mForm.ShowDialog(Me)
        ShowCardtype(myFormParameterStrA)

        TxtCardtype.Focus()
    End Sub

#End Region

#Region "ShowCardtype"
    Private Sub TxtCardtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardtype.Leave
        If TxtCardtype.Text.Length > 0 Then ShowCardtype(TxtCardtype.Text)
    End Sub

    ''' <summary>
    ''' Copies the code and description from the matching Cardtype row into the two card type boxes.
    ''' The stored code replaces what was typed. With no match both boxes are left as they are, so
    ''' an unknown code stays in TxtCardtype next to the previous description.
    ''' </summary>
    Private Sub ShowCardtype(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mStrCommand As String
        Dim DR As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then : Exit Sub : End If

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mStrCommand = "Select * From Cardtype Where Cardtype=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStrCommand
                .Connection = myConn
                .Parameters.AddWithValue("@Cardtype", SeekCode)
                DR = .ExecuteReader
            End With

            DR.Read()
            If DR.HasRows Then
                TxtCardtype.Text = DR("Cardtype")
                TxtCarddes.Text = DR("Carddes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "BtnOpenPhotopath.Click"
    ''' <summary>
    ''' Lets the user pick a picture file, stores its path and previews it. FilterIndex counts from
    ''' 1, so the dialog opens on the jpg filter. The previous image is disposed first to release
    ''' its file. If the new file cannot be read as an image, the message is shown and the box stays
    ''' empty, while the path remains in TxtPhotopath and will be saved.
    ''' </summary>
    Private Sub BtnOpenPhotopath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenPhotopath.Click

        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TxtPhotopath.Text = OpenFileDialog.FileName

        ' ✸ เอาไว้แสดงภาพ
        If TxtPhotopath.TextLength > 0 Then
            If Not Picture.Image Is Nothing Then
                Picture.Image.Dispose()
                Picture.Image = Nothing
            End If
            Try
                Picture.Image = System.Drawing.Image.FromFile(TxtPhotopath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as BtnOpenPhotopath_Click for the map image, which is shown in
    ''' InstallMap and saved through TxtMappath.
    ''' </summary>
    Private Sub BtnOpenMappath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenMappath.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TxtMappath.Text = OpenFileDialog.FileName

        ' ✸ เอาไว้แสดง map
        If TxtMappath.TextLength > 0 Then
            If Not InstallMap.Image Is Nothing Then
                InstallMap.Image.Dispose()
                InstallMap.Image = Nothing
            End If
            Try
                InstallMap.Image = System.Drawing.Image.FromFile(TxtMappath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If

    End Sub
#End Region

#Region "ClearPicture"
    ''' <summary>
    ''' Disposes and removes both preview images so their files are released; ClearText repeats the
    ''' same steps inline.
    ''' </summary>
    Private Sub ClearPicture()
        If Not Picture.Image Is Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        If Not InstallMap.Image Is Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
    End Sub
#End Region

#Region "BtnCopy"
    ''' <summary>
    ''' Copies the contact address lines into the _raw pair; BtnCopy2 copies the same lines into the
    ''' office pair.
    ''' </summary>
    Private Sub BtnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy1.Click
        TxtAraddr1_raw.Text = TxtAraddr1.Text
        TxtAraddr2_raw.Text = TxtAraddr2.Text
    End Sub
    Private Sub BtnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy2.Click
        TxtAraddr1_office.Text = TxtAraddr1.Text
        TxtAraddr2_office.Text = TxtAraddr2.Text
    End Sub
#End Region

#Region "ToolStripExit.Click"
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

#End Region

#Region "TxtArbirthday_Leave"
    ''' <summary>
    ''' DateDiff with yyyy counts calendar-year boundaries rather than full years. A birthday on the
    ''' last day of one year therefore gives an age of 1 on the next day, and a birthday after today
    ''' gives a negative number.
    ''' </summary>
    Private Sub TxtArbirthday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArbirthday.Leave
        TxtArage.Value = DateDiff("yyyy", TxtArbirthday.DateTime, Now.Date)
    End Sub

#End Region

End Class
