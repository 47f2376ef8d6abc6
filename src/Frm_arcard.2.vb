' Drives a contract card form: keyboard shortcuts, loading the user's rights for this form,
' resetting every input, binding empty detail grids, and routing a save to either an add or an
' edit. All database work goes through the shared myConn, rebuilt from myStrConn, and each routine
' closes it again. The mCan fields are filled by CleckPermission and later read by SaveData. Load
' runs CleckPermission, then ClearText, which calls SetTemp, then optionally ShowArcard. mChkLoop
' is held False while ClearText resets the fields.
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' The form's KeyDown only sees keys typed into child controls when the form's KeyPreview is
    ''' set. Enter and Down move focus forward by sending a Tab, and F2 to F9 run the same routines
    ''' as the toolbar.
    ''' </summary>
    Private Sub Frm_arcard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys the plus sign means Shift, so Up moves focus backwards.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 calls the same SaveData as the toolbar, so its permission check still applies
            ' when the Save button is disabled.
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F8 Then
            OpenPaymoney()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Marks Enter as handled so the focused control does not also receive the carriage return
    ''' after KeyDown has turned it into a Tab.
    ''' </summary>
    Private Sub Frm_arcard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_arcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnAutorun, "Running")
        ToolTip.SetToolTip(Me.BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
        ToolTip.SetToolTip(Me.BtnIDCard, "ค้นหาข้อมูลลูกหนี้")
        ToolTip.SetToolTip(Me.BtnPerson, "ค้นหาข้อมูลพนักงาน")
        ToolTip.SetToolTip(Me.BtnZone, "ค้นหาข้อมูลเขตการเก็บเงิน")
        ToolTip.SetToolTip(Me.BtnSale, "ค้นหาข้อมูลพนักงานขาย")
        ToolTip.SetToolTip(Me.BtnAddCard, "เพิ่มรายการ")
        ToolTip.SetToolTip(Me.BtnDeleteCard, "ลบรายการ")
        ToolTip.SetToolTip(Me.BtnAdjitemCard, "เรียงรายการ")
        ToolTip.SetToolTip(Me.BtnAdditemlike, "เพิ่มรายการ")
        ToolTip.SetToolTip(Me.BtnDeleteitemlike, "ลบรายการ")
        ToolTip.SetToolTip(Me.BtnCalitem, "คำนวณงวดการชำระ")
        ToolTip.SetToolTip(Me.BtnCalmoney, "คำนวณค่างวด")
        ToolTip.SetToolTip(Me.BtnSeekRefdoc, "ค้นหาข้อมูลรายละเอียดสินค้า")

        ' Rights are loaded before the fields are cleared and before any contract is shown.
        CleckPermission()
        ClearText()

        ' Another form requests a contract by putting this form's name in myFormParameterStrA and
        ' the contract number in myFormParameterStrB. Both are blanked after use, so the request
        ' is used only once.
        If myFormParameterStrA = "Frm_arcard" And Trim(myFormParameterStrB).Length > 0 Then
            Call ShowArcard(myFormParameterStrB)
            myFormParameterStrA = ""
            myFormParameterStrB = ""
        End If

    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user and this form's Name. If no row matches, the
    ''' mCan fields keep their earlier values and no toolbar button is disabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCmd As New OleDb.OleDbCommand, mSql As String, mDr As OleDb.OleDbDataReader, mFormname As String
        mFormname = Me.Name

        Try
            With myConn
                ' A connection string can only be changed while the connection is closed, so any
                ' open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb placeholders are positional: the parameters must be added in the same order as
            ' the question marks, and their names are ignored.
            mSql = "Select * From Permission Where Personcode=? "
            mSql += "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mDr = .ExecuteReader
            End With
            With mDr
                ' Only the first matching row is read. HasRows tells whether the query returned
                ' any row at all.
                .Read()
                If .HasRows Then
                    mCanopen = CBool(mDr.Item("Canopen"))
                    mCanadd = CBool(mDr.Item("Canadd"))
                    mCanedit = CBool(mDr.Item("Canedit"))
                    mCandelete = CBool(mDr.Item("Candelete"))
                    mCanprint = CBool(mDr.Item("Canprint"))
                    mCandesign = CBool(mDr.Item("Candesign"))

                    ' Save is disabled only when both add and edit are denied, the same condition
                    ' that makes SaveData exit.
                    If mCanadd = False And mCanedit = False Then Me.ToolStripSave.Enabled = False
                    If mCandelete = False Then Me.ToolStripDel.Enabled = False
                    If mCanprint = False Then Me.ToolStripPrint.Enabled = False
                    If mCandesign = False Then Me.ToolStripDesign.Enabled = False
                    If mCanopen = False Then myConn.Close()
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
        'ปิดการสั่งคำนวณ
        mChkLoop = False


        ' No Try guards this reset. If any assignment throws, mChkLoop stays False.
        Me.TxtContractno.Text = ""
        Me.TxtDays.DateTime = System.DateTime.Now
        Me.TxtFirstpayday.DateTime = System.DateTime.Now
        Me.TxtIDCard.Text = ""
        Me.TxtArtitle.Text = ""
        Me.TxtArname.Text = ""
        Me.ComboArtype.SelectedIndex = 0
        Me.ComboCardstatus.SelectedIndex = 0
        Me.ComboStgroup.SelectedIndex = 0
        Me.TxtRefproduct.Text = ""
        Me.TxtQuan.Value = 1
        Me.TxtAmount.Value = 0
        Me.TxtPrice.Value = 0
        Me.TxtDown.Value = 0
        Me.TxtLoan.Value = 0
        Me.TxtInterestrate.Value = 0
        Me.ComboInteresttype.SelectedIndex = 0
        ' The payment type list is rebuilt before index 0 is selected, so that index has to exist
        ' in the new list.
        Call SetComboPaymenttype()
        Me.ComboPaymenttype.SelectedIndex = 0
        Me.TxtPayment.Value = 0
        Me.TxtInterestcalc.Value = 0
        Me.TxtInteresting.Value = 0
        Me.TxtTotal.Value = 0
        Me.ComboTaxtype.SelectedIndex = 0
        ' The tax rate and the fine type reset to the shared defaults myTaxrate and myFinetype,
        ' not to zero.
        Me.TxtTaxrate.Value = myTaxrate
        Me.TxtVat.Value = 0
        Me.TxtTotalall.Value = 0
        Me.TxtLoan_pay.Value = 0
        Me.TxtInterres_pay.Value = 0
        Me.TxtVat_pay.Value = 0
        Me.TxtPay.Value = 0
        Me.TxtPayround.Value = 0
        Me.TxtPayday.Value = 1
        Me.ComboPaytype.SelectedIndex = 0
        Me.TxtPaytypedes.Text = ""
        Me.TxtPersoncode.Text = ""
        Me.TxtPersonname.Text = ""
        Me.TxtZonecode.Text = ""
        Me.TxtZonedes.Text = ""
        Me.TxtSalecode.Text = ""
        Me.TxtSaledes.Text = ""
        Me.TxtComments.Text = ""
        Me.ComboFinetype.SelectedIndex = myFinetype
        Call SetTemp()
        Me.TabControl1.SelectedTab = TabPage1
        Me.TxtContractno.Focus()
        'เปิดการสั่งคำนวณ
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Queries each detail table with the contract number 'Blank' so the grids get tables with the
    ''' right columns. The security grid then gets 24 spare rows.
    ''' </summary>
    Private Sub SetTemp()
        Dim i As Integer, mSql As String, mAdapter As OleDb.OleDbDataAdapter, mDs As DataSet
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            ' Replaces the shared connection object, so every later routine works on this new
            ' instance.
            myConn = New OleDb.OleDbConnection(myStrConn)

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .Open()
            End With
            'ดึงข้อมูลจาก temp
            mSql = "Select * From Arcarddetail  Where Contractno='Blank'"
            mAdapter = New OleDb.OleDbDataAdapter(mSql, myConn)
            mDs = New DataSet
            With mDs
                .Clear()
                mAdapter.Fill(mDs, "Arcarddetail")
            End With

            Me.GridControlCard.DataSource = mDs.Tables("Arcarddetail")

            'ดึงข้อมูลจาก temp
            mSql = "Select * From Arcardsecure  Where Contractno='Blank'"
            mAdapter = New OleDb.OleDbDataAdapter(mSql, myConn)
            mDs = New DataSet
            With mDs
                .Clear()
                mAdapter.Fill(mDs, "Arcardsecure")
            End With

            Me.GridControlSecure.DataSource = mDs.Tables("Arcardsecure")


            ' The loop runs from 0 to 23, which gives 24 rows. AddNewRow focuses each new row, and
            ' its four text cells are then set to empty strings.
            For i = 0 To 23
                'spare แถวที่ไว้ บันทึกข้อมูลลง HD 
                Me.GridViewSecure.AddNewRow()
                Me.GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
                Me.GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
                Me.GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
                Me.GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
            Next
            ' Returns focus to the first row after the spare rows are added.
            Me.GridViewSecure.MoveFirst()


            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Looks up Arcardhead by the typed contract number. No row sends the save to AddData, and an
    ''' existing row sends it to EditData.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim mCmd As OleDb.OleDbCommand, mSql As String, mDr As OleDb.OleDbDataReader

            ' Exits silently, with no message, only when both adding and editing are denied.
            If mCanadd = False And mCanedit = False Then Exit Sub


            mCmd = New OleDb.OleDbCommand

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Arcardhead Where Contractno=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)
                mDr = .ExecuteReader
            End With
            With mDr
                .Read()
                If .HasRows = False Then
                    ' The reader is closed before either branch, because an open reader keeps the
                    ' connection busy.
                    mDr.Close()
                    AddData()
                Else
                    mDr.Close()
                    EditData()
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success and on error, so the connection is always closed after AddData or
            ' EditData.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Programlog row inside the caller's transaction Trx. The caller must have myConn
    ''' open with Trx begun on it, so the log is committed or rolled back with the data change.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDb.OleDbTransaction)
        Dim mCmd As New OleDb.OleDbCommand, mSql As String
        'บันทึก Log การแก้ไขข้อมูล
        mSql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql += " Values (?,"
        mSql += "?,"
        mSql += "?,"
        ' The date and time are built into the SQL text from CheckDate and Timenow. The five
        ' remaining question marks map, in order, to Systemevent, Formname, Refdoc, Eventdata and
        ' Usercode.
        mSql += "'" & CheckDate(System.DateTime.Now) & "',"
        mSql += "'" & Timenow() & "',"
        mSql += "?,"
        mSql += "?)"

        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            ' The form's caption is logged as the system event, and the contract number currently
            ' in the text box is logged as the reference document.
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", Me.TxtContractno.Text)
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With

    End Sub

End Class
