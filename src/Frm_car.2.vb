' Maintains car records for a form backed by an OLE DB database, sharing one connection object
' (myConn), the connection string myStrConn, the user code myUserCode and the permission flags
' mCan*. Load reads the user's permissions for this form to enable or disable toolbar buttons,
' then ClearText resets every field and SetTemp rebinds the accessory grid with 24 blank rows.
' Saving goes from SaveData, which looks the car up by machine number, to AddData for a new
' machine number or EditData for an existing one. AddData writes the Car row, the accessory rows,
' the CarOwn row and a Programlog entry in a single transaction. The permission flags are only set
' by CleckPermission, so it must run before any save.
Imports System.Data.OleDb
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level shortcuts: Enter and Down send Tab to move to the next field, Up sends Shift+Tab
    ''' to move back, F2 to F6 run save, delete, clear, print and report design, and F9 closes the
    ''' form.
    ''' </summary>
    Private Sub Frm_car_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Marks the Enter character as handled, because KeyDown has already turned Enter into a Tab;
    ''' this stops the key press from also acting on the focused control.
    ''' </summary>
    Private Sub Frm_car_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Order matters: permissions are read before ClearText, so disallowed buttons are already
    ''' disabled when the cleared form first appears.
    ''' </summary>
    Private Sub Frm_car_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(BtnSeekCar, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekCar_code, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekCar_brandcode, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekArcard, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekCar_locationcode, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnOpenCar_pictpath, "เลือกแฟ้ม")
        Call CleckPermission()
        Call ClearText()
    End Sub

    ' กำหนดสิทธิปุ่มควบคุม

    Private Sub CleckPermission()
        ' Reads the Permission row for the current user and this form's Name. OleDb binds the ?
        ' placeholders by position, so the parameters must be added in the same order as the
        ' placeholders.
        Dim myCmdSelect As New OleDbCommand
        Dim mySqlStr As String
        Dim myReader As OleDbDataReader
        Dim mForm As String
        mForm = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Permission Where Personcode=? "
            mySqlStr = mySqlStr & "And Formname=?"

            With myCmdSelect
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mForm)
                myReader = .ExecuteReader
            End With

            ' Read moves to the first matching row, so only that row is used. If there is no row,
            ' the flags are not changed here and the buttons keep their designer state.
            myReader.Read()

            If myReader.HasRows = True Then
                ' CBool throws on a DBNull column, which sends control to the Catch below.
                mCanopen = CBool(myReader("Canopen"))
                mCanadd = CBool(myReader("Canadd"))
                mCanedit = CBool(myReader("Canedit"))
                mCandelete = CBool(myReader("Candelete"))
                mCanprint = CBool(myReader("Canprint"))
                mCandesign = CBool(myReader("Candesign"))
                ' Save stays enabled if either adding or editing is allowed, because SaveData only
                ' decides which of the two applies after looking the car up.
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
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the exception text and closes the shared connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets every field on all tabs to its default. Most combos go to item 0, but the stock combo
    ''' goes to item 1. SetTemp then rebuilds the accessory grid, the first tab is selected, and
    ''' focus goes to the machine number, which is the key that SaveData uses.
    ''' </summary>
    Private Sub ClearText()
        TxtCar_machineno.Text = ""
        TxtCar_code.Text = ""
        TxtCar_part.Text = ""
        TxtCar_brandcode.Text = ""
        TxtCar_brand.Text = ""
        TxtCar_model.Text = ""
        TxtCar_color.Text = ""
        TxtCar_modelyear.Value = 0
        TxtCar_tankno.Text = ""
        ' The registration date defaults to today, not to an empty value.
        TxtCar_gegis.DateTime = Date.Now
        TxtCar_regno.Text = ""
        TxtCar_province.Text = ""
        ComboCar_expday.SelectedIndex = 0
        ComboCar_expmonth.SelectedIndex = 0
        ComboCar_insureday.SelectedIndex = 0
        ComboCar_insuremonth.SelectedIndex = 0
        ComboCar_status.SelectedIndex = 0
        TxtComments.Text = ""
        TxtRefproduct.Text = ""
        ComboArcardtype.Text = ""
        TxtCar_cost.Value = 0
        TxtOther_cost.Value = 0
        TxtFree_cost.Value = 0
        TxtBroker.Value = 0
        TxtTotalcost.Value = 0
        TxtTotalprice.Value = 0
        TxtCar_modelyear.Value = 0
        ' AddData saves only the first character of this combo's text.
        ComboCar_stock.SelectedIndex = 1
        TxtCar_locationcode.Text = ""
        TxtCar_locationdes.Text = ""
        TxtCar_pictpath.Text = ""

        TxtPersonocc.Text = ""
        TxtPersonoccname.Text = ""
        TxtOwntitle.Text = ""
        TxtOwnname.Text = ""
        TxtOwnaddr1.Text = ""
        TxtOwnaddr2.Text = ""
        TxtOwntel.Text = ""
        TxtOwnidcard.Text = ""
        TxtOwnicardexp.Text = ""
        TxtGivetitle.Text = ""
        TxtGivename.Text = ""
        TxtGiveaddr1.Text = ""
        TxtGiveaddr2.Text = ""
        TxtGivetel.Text = ""
        TxtGiveidcard.Text = ""
        TxtGiveidcardexp.Text = ""

        Call SetTemp()
        Me.TabControl1.SelectedTab = TabPage1
        TxtCar_machineno.Focus()
    End Sub

    ''' <summary>
    ''' Binds the accessory grid to the column layout of the Caraccs table, then appends 24 blank
    ''' rows (I = 0 To 23) for input. Unlike the other methods, it replaces myConn with a new
    ''' connection object instead of reopening the existing one.
    ''' </summary>
    Private Sub SetTemp()
        Dim MyadapterCaraccs As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mySql As String
        Dim I As Integer

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn = New OleDbConnection(myStrConn)
            myConn.Open()
            ' Any Caraccs rows stored under the literal machine number 'Blank' are loaded first.
            ' The 24 new rows follow them.
            mySql = "Select * From Caraccs Where Car_machineno='Blank'"
            MyadapterCaraccs = New OleDbDataAdapter(mySql, myConn)
            myDataset = New DataSet
            myDataset.Clear()
            MyadapterCaraccs.Fill(myDataset, "Caraccs")
            GridControlCaraccs.DataSource = myDataset.Tables("Caraccs") ' ชื่อตาราง
            For I = 0 To 23
                Me.GridViewCaraccs.AddNewRow()
                ' AddNewRow focuses the row it adds, so each SetFocusedRowCellValue writes into
                ' that new row. Text cells get empty strings and Accsquan gets 0.0.
                Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscode"), "")
                Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accsdes"), "")
                Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("AccsSN"), "")
                Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscount"), "")
                Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accsquan"), 0.0)
            Next I
            ' Leaves the grid focused on its first row for the user.
            Me.GridViewCaraccs.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one Programlog row on the caller's open connection and transaction, so the log entry
    ''' commits or rolls back with the data change. It never opens or closes myConn itself.
    ''' Systemevent records the form caption (Text), Refdoc records the machine number, and
    ''' Eventdata records the code passed in, for example "A" from AddData.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim myCmdSave As New OleDbCommand
        Dim mForm As String = "Frm_car"
        Dim mySqlStr As String
        mySqlStr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mySqlStr = mySqlStr & " Values (?,?,?,?,?,?,?)"
        With myCmdSave
            .CommandType = CommandType.Text
            .CommandText = mySqlStr
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", TxtCar_machineno.Text)
            .Parameters.AddWithValue("@Days", CheckDate(Date.Now))
            .Parameters.AddWithValue("@Times", Timenow())
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between insert and update. For example, a machine number with no Car row goes to
    ''' AddData, and one that already has a row goes to EditData. An empty machine number normally
    ''' finds no row, and AddData then rejects it with a message.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim myCmdSave As OleDbCommand
            Dim mySqlStr As String
            Dim myReader As OleDbDataReader
            ' Exits silently if the user may neither add nor edit.
            If mCanadd = False And mCanedit = False Then Exit Sub
            myCmdSave = New OleDbCommand
            ' ตรวจสอบสถานะของระบบฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' การเพิ่มหรือแก้ไขข้อมูล
            mySqlStr = "Select * From Car Where Car_machineno=? "
            With myCmdSave
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                myReader = .ExecuteReader
            End With
            ' The reader is closed in both branches before branching, because AddData and EditData
            ' reuse the same myConn.
            myReader.Read()
            If myReader.HasRows = False Then
                myReader.Close()
                Call AddData()
            Else
                myReader.Close()
                Call EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' This runs after the branch's own cleanup as well. Closing a connection that is
            ' already closed has no effect.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs add permission, a non-empty machine number and a Yes answer to the confirmation, all
    ''' checked before the Try. It then opens one ReadCommitted transaction covering the Car,
    ''' Caraccs, CarOwn and Programlog inserts, commits, and clears the form only when myClearText
    ''' is "Y".
    ''' </summary>
    Private Sub AddData()
        Dim myTrx As OleDbTransaction
        Dim myCmdSave As OleDbCommand
        Dim mySqlStr As String
        If mCanadd = False Then Exit Sub
        myCmdSave = New OleDbCommand
        If TxtCar_machineno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขเครื่องยนต์โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '101 ตาราง Car
            mySqlStr = "Insert Into Car (Car_machineno,Car_code,Car_part,Car_brandcode,Car_brand,Car_model,Car_color,Car_modelyear,"
            mySqlStr &= "Car_tankno,Car_gegis,Car_regno,Car_province,Car_expday,Car_expmonth,Car_insureday,Car_insuremonth,"
            mySqlStr &= "Car_status,Comments,Refproduct,Arcardtype,Car_cost,Other_cost, Free_cost,Broker,Totalcost,Totalprice,Car_stock,"
            mySqlStr &= "Car_locationcode,Car_locationdes,Car_pictpath)"
            ' The 30 placeholders match the 30 columns and the 30 AddWithValue calls below, by
            ' position. Adding a column means changing all three at the same place in the list.
            mySqlStr = mySqlStr & " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            With myCmdSave
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTrx
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                .Parameters.AddWithValue("@Car_part", TxtCar_part.Text)
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Parameters.AddWithValue("@Car_brand", TxtCar_brand.Text)
                .Parameters.AddWithValue("@Car_model", TxtCar_model.Text)
                .Parameters.AddWithValue("@Car_color", TxtCar_color.Text)
                .Parameters.AddWithValue("@Car_modelyear", TxtCar_modelyear.Value)
                .Parameters.AddWithValue("@Car_tankno", TxtCar_tankno.Text)
                .Parameters.AddWithValue("@Car_gegis", CheckDate(TxtCar_gegis.DateTime))
                .Parameters.AddWithValue("@Car_regno", TxtCar_regno.Text)
                .Parameters.AddWithValue("@Car_province", TxtCar_province.Text)
                ' Mid(text, 1, 2) keeps the first two characters of the combo text, so an item
                ' whose text starts with 12 stores "12". Status, card type and stock keep only
                ' their first character.
                .Parameters.AddWithValue("@Car_expday", Mid(ComboCar_expday.Text, 1, 2))
                .Parameters.AddWithValue("@Car_expmonth", Mid(ComboCar_expmonth.Text, 1, 2))
                .Parameters.AddWithValue("@Car_insureday", Mid(ComboCar_insureday.Text, 1, 2))
                .Parameters.AddWithValue("@Car_insuremonth", Mid(ComboCar_insuremonth.Text, 1, 2))
                .Parameters.AddWithValue("@Car_status", Mid(ComboCar_status.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Car_cost", TxtCar_cost.Value)
                .Parameters.AddWithValue("@Other_cost", TxtOther_cost.Value)
                .Parameters.AddWithValue("@Free_cost", TxtFree_cost.Value)
                .Parameters.AddWithValue("@Broker", TxtBroker.Value)
                .Parameters.AddWithValue("@Totalcost", TxtTotalcost.Value)
                .Parameters.AddWithValue("@Totalprice", TxtTotalprice.Value)
                .Parameters.AddWithValue("@Car_stock", Mid(ComboCar_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Car_locationcode", TxtCar_locationcode.Text)
                .Parameters.AddWithValue("@Car_locationdes", TxtCar_locationdes.Text)
                .Parameters.AddWithValue("@Car_pictpath", TxtCar_pictpath.Text)
                .ExecuteNonQuery()
            End With
            '102 ตาราง Caraccs
            Me.GridViewCaraccs.MoveFirst()
            ' Walks the grid by moving the focus one row per pass and reading the focused row.
            ' RowCount is taken once, when the loop starts.
            For i As Integer = 0 To Me.GridViewCaraccs.RowCount - 1
                ' Rows with an empty Accscode are skipped, so the blank rows added by SetTemp are
                ' never saved.
                If Me.GridViewCaraccs.GetFocusedRowCellValue("Accscode") <> "" Then
                    mySqlStr = "Insert Into Caraccs(Car_machineno,Accscode,Accsdes,AccsSN,Accscount,Accsquan)"
                    mySqlStr = mySqlStr & " Values (?,?,?,?,?,?)"
                    With myCmdSave
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        .Transaction = myTrx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                        .Parameters.AddWithValue("@Accscode", Me.GridViewCaraccs.GetFocusedRowCellValue("Accscode"))
                        .Parameters.AddWithValue("@Accsdes", Me.GridViewCaraccs.GetFocusedRowCellValue("Accsdes"))
                        .Parameters.AddWithValue("@AccsSN", Me.GridViewCaraccs.GetFocusedRowCellValue("AccsSN"))
                        .Parameters.AddWithValue("@Accscount", Me.GridViewCaraccs.GetFocusedRowCellValue("Accscount"))
                        .Parameters.AddWithValue("@Accsquan", Me.GridViewCaraccs.GetFocusedRowCellValue("Accsquan"))
                        .ExecuteNonQuery()
                    End With
                End If
                Me.GridViewCaraccs.MoveNext()
            Next
            ' Puts the grid focus back on the first row after the walk.
            Me.GridViewCaraccs.MoveFirst()
            '301 ตาราง CarOwn
            mySqlStr = "Insert Into CarOwn (Car_machineno,Personocc,Personoccname,Owntitle,Ownname,Ownaddr1,"
            mySqlStr &= "Ownaddr2,Owntel,Ownidcard,Ownicardexp,Givetitle,Givename,Giveaddr1, Giveaddr2,Givetel,"
            mySqlStr &= "Giveidcard,Giveidcardexp)"
            ' The 17 placeholders match the 17 CarOwn columns and the parameter order below.
            mySqlStr = mySqlStr & " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            With myCmdSave
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTrx
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .Parameters.AddWithValue("@Personocc", TxtPersonocc.Text)
                .Parameters.AddWithValue("@Personoccname", TxtPersonoccname.Text)
                .Parameters.AddWithValue("@Owntitle", TxtOwntitle.Text)
                .Parameters.AddWithValue("@Ownname", TxtOwnname.Text)
                .Parameters.AddWithValue("@Ownaddr1", TxtOwnaddr1.Text)
                .Parameters.AddWithValue("@Ownaddr2", TxtOwnaddr2.Text)
                .Parameters.AddWithValue("@Owntel", TxtOwntel.Text)
                .Parameters.AddWithValue("@Ownidcard", TxtOwnidcard.Text)
                .Parameters.AddWithValue("@Ownicardexp", TxtOwnicardexp.Text)
                .Parameters.AddWithValue("@Givetitle", TxtGivetitle.Text)
                .Parameters.AddWithValue("@Givename", TxtGivename.Text)
                .Parameters.AddWithValue("@Giveaddr1", TxtGiveaddr1.Text)
                .Parameters.AddWithValue("@Giveaddr2", TxtGiveaddr2.Text)
                .Parameters.AddWithValue("@Givetel", TxtGivetel.Text)
                .Parameters.AddWithValue("@Giveidcard", TxtGiveidcard.Text)
                .Parameters.AddWithValue("@Giveidcardexp", TxtGiveidcardexp.Text)
                .ExecuteNonQuery()
            End With

            ' The log is written inside the transaction before the commit. If logging fails, the
            ' whole save is rolled back through the Catch.
            Call SaveLog("A", myTrx)
            myTrx.Commit()
            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback has its own Try, so an exception from it is swallowed. This includes
            ' the case where no transaction was begun because opening the connection failed,
            ' leaving myTrx unset.
            Try
                myTrx.Rollback()
            Catch
            End Try
        Finally
            ' Closes the connection after success or failure. The early Exit Sub checks come
            ' before the Try and never open the connection.
            myConn.Close()
        End Try
    End Sub

End Class
