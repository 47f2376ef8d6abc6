' Edits loan card contracts, each made of a head record, a schedule grid of instalment rows and a
' grid of guarantor rows, all stored through OleDb on the shared connection myConn.
' CleckPermission loads the current user's rights for this form into the mCan flags and disables
' toolbar buttons, and SaveData and AddData test those same flags before writing. ClearText resets
' every field and calls SetTemp to bind both grids to empty tables, adding 24 blank guarantor rows
' to type into. Saving checks whether the contract number exists and passes to AddData or
' EditData. AddData writes the head, updates the linked stock item, inserts the grid rows and a
' log row inside one transaction, committing only at the end.
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the Permission row that matches myUserCode and this form's Name, and copies its six
    ''' flags into the mCan fields. If no row matches, the flags and buttons keep whatever values
    ''' they had. Any error shows a warning and closes the connection.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDb.OleDbCommand
        Dim mFormname As String
        Dim mSql As String
        Dim myRead As OleDb.OleDbDataReader

        mFormname = Me.Name

        Try
            With myConn
                ' The connection string can be changed only while the connection is closed, so an
                ' open connection is closed before it is reassigned and reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? markers by position, not by name, so the two parameters below must be
            ' added in the order Personcode, then Formname.
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                myRead = .ExecuteReader
            End With
            ' Read moves to the first row if there is one, and HasRows then tells whether the
            ' query found any row at all.
            myRead.Read()
            If myRead.HasRows Then
                mCanopen = myRead.Item("Canopen")
                mCanadd = myRead.Item("Canadd")
                mCanedit = myRead.Item("Canedit")
                mCandelete = myRead.Item("Candelete")
                mCanprint = myRead.Item("Canprint")
                mCandesign = myRead.Item("Candesign")

                ' Save stays enabled when the user may either add or edit; it is disabled only
                ' when both rights are False.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If

            ' The connection is closed whether or not a permission row was found.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form for a new contract. Text boxes become blank, the date becomes now, quantity
    ''' becomes 1, amounts and rate become 0 and each combo goes to its first item. It then rebuilds
    ''' both grids and returns to the first tab with the cursor in the contract number.
    ''' </summary>
    Private Sub ClearText()
        ' mChkLoop is False for the whole reset and becomes True again only at the end, so code
        ' that checks it can tell the fields are being set by the program.
        mChkLoop = False
        TxtContractno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        ' The first entry of each combo becomes the default. AddData stores only the first
        ' character of the combo text, so that entry decides the default code saved.
        ComboCardstatus.SelectedIndex = 0
        ComboStgroup.SelectedIndex = 0
        TxtRefproduct.Text = ""
        TxtQuan.Value = 1
        TxtAmount.Value = 0
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoanmoney.Value = 0
        TxtInterestrate.Value = 0
        ComboInteresttype.SelectedIndex = 0
        ComboPaytype.SelectedIndex = 0
        TxtPaytypedes.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtZonecode.Text = ""
        TxtZonedes.Text = ""
        TxtSalecode.Text = ""
        TxtSaledes.Text = ""
        TxtComments.Text = ""
        TxtPersonmoneycode.Text = ""
        TxtPersonmoneyname.Text = ""
        ' SetTemp rebinds both grids to fresh tables, discarding any rows left from the previous
        ' contract.
        SetTemp()
        TabControl1.SelectedTab = TabPage1
        TxtContractno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Binds the schedule grid and the guarantor grid to tables loaded with a filter of Contractno
    ''' 'Blank', which supplies each table's columns for editing; any stored row whose Contractno is
    ''' Blank would load too. It replaces myConn with a new connection object and closes it when
    ''' done.
    ''' </summary>
    Private Sub SetTemp()
        Dim i As Integer
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim mSql As String

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn = New OleDb.OleDbConnection(myStrConn)
            myConn.Open()

            mSql = "Select * From Loancarddetail " & " Where Contractno='" & "Blank" & "'"
            da = New OleDb.OleDbDataAdapter(mSql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Loancarddetail")
            GridControlCard.DataSource = ds.Tables("Loancarddetail")
            '------------------------------------------------------------------------------------------------------------------------------------
            mSql = "Select * From Loancardsecure " & " Where Contractno='" & "Blank" & "'"
            da = New OleDb.OleDbDataAdapter(mSql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Loancardsecure")
            GridControlSecure.DataSource = ds.Tables("Loancardsecure")
            ' The loop runs 24 times (i from 0 to 23), adding 24 guarantor rows with empty text.
            ' AddData skips rows whose SecuID is still empty, so unused rows are not saved.
            For i = 0 To 23
                GridViewSecure.AddNewRow()
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
            Next i

            ' Focus returns to the first row so the user starts typing at the top.
            GridViewSecure.MoveFirst()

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
    ''' Chooses between insert and update. A Loancardhead row with the typed contract number sends
    ''' the save to EditData, and no such row sends it to AddData. Users with neither add nor edit
    ''' rights leave at once, and the Finally block closes the connection on every path.
    ''' </summary>
    Private Sub SaveData()
        Dim myCmd As OleDb.OleDbCommand
        Dim mSql As String
        Dim myRead As OleDb.OleDbDataReader
        Try
            If mCanadd = False And mCanedit = False Then Exit Sub
            myCmd = New OleDb.OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------------------------------------
            mSql = "Select * From Loancardhead Where Contractno=? "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                myRead = .ExecuteReader
            End With

            ' Both branches close the reader before handing over, and AddData then closes and
            ' reopens myConn itself.
            myRead.Read()
            If myRead.HasRows = False Then
                myRead.Close()
                AddData()
            Else
                myRead.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one Programlog row recording the form's caption and name, the contract number, the
    ''' event code passed in (AddData passes "A"), the user code, and the current date and time. It
    ''' runs on myConn inside the caller's transaction Trx, so the log row is committed or rolled
    ''' back together with the data it describes.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDb.OleDbTransaction)
        Dim myCmd As New OleDb.OleDbCommand
        Dim mSql As String

        mSql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql = mSql & " Values (?,"
        mSql = mSql & "?,"
        mSql = mSql & "?,"
        ' Date and time go in as quoted literals built by CheckDate and Timenow, so they are not
        ' among the ? markers; the five parameters below fill the remaining markers in column
        ' order.
        mSql = mSql & "'" & CheckDate(Date.Now) & "',"
        mSql = mSql & "'" & Timenow() & "',"
        mSql = mSql & "?,"
        mSql = mSql & "?)"

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", TxtContractno.Text)
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Inserts a new contract inside one ReadCommitted transaction. It optionally takes the next
    ''' contract number, writes the head row, marks the linked stock item, inserts the non-empty
    ''' schedule and guarantor rows, logs the event and commits. Any failure shows a warning and
    ''' rolls the transaction back.
    ''' </summary>
    Private Sub AddData()
        Dim myCmd As OleDb.OleDbCommand
        Dim mSql As String
        Dim myRead As OleDb.OleDbDataReader
        Dim mRunno As Integer
        Dim Trx As OleDb.OleDbTransaction
        Dim mtypeproduct As String
        Dim mcarremain As Decimal
        Dim i As Integer

        If mCanadd = False Then Exit Sub
        myCmd = New OleDb.OleDbCommand

        ' This check runs before numbering, so even when the number is generated below, the field
        ' must hold some text to get this far.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below sets Transaction to Trx, because OleDb will not execute a
            ' command on a connection with a pending transaction unless the command is enlisted in
            ' it.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' A new number is drawn only when numbering is switched on (myRunDoc) and this
            ' contract still needs one (mChkrundoc). mChkrundoc is set to "N" after the commit.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    ' Writing the counter row first takes a write lock on it, so another save
                    ' waits here until this transaction ends before it reads the counter.
                    mSql = "Update Docno Set Loancarddocrun=Loancarddocrun"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        .ExecuteNonQuery()
                    End With
                    mSql = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        myRead = .ExecuteReader
                    End With

                    myRead.Read()
                    If myRead.HasRows Then
                        ' The number is the Loancarddocref prefix followed by RunDigit of the
                        ' counter plus one. For a stored counter of 41, the form gets the prefix
                        ' joined to RunDigit(42), and the counter is written back as 42. The typed
                        ' number is replaced on screen, so the head, detail, secure and log rows
                        ' all use the generated one.
                        TxtContractno.Text = myRead.Item("Loancarddocref") & RunDigit(myRead.Item("Loancarddocrun") + 1)
                        mRunno = myRead.Item("Loancarddocrun")
                        mRunno = mRunno + 1
                        myRead.Close()

                        mSql = "Update Docno Set  Loancarddocrun=" & mRunno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Trx
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This also closes the reader when Docno has no row, before myCmd is reused.
                    myRead.Close()
                End If
            End If
            ' Text fields go in as ? parameters, while the date and the six numeric values are
            ' written straight into the SQL text. There is one marker before the date, six after
            ' it and twelve after the numbers, 19 in all, matching the 19 parameters added below
            ' in the same order.
            mSql = "INSERT INTO Loancardhead ( Contractno , Days , IDCard, Artitle , Arname, Cardstatus, Stgroup, Refproduct, "
            mSql = mSql & " Quan, Amount, Price, Down, Loanmoney, Interestrate, Interesttype,Paytype,Paytypedes,Personcode , "
            mSql = mSql & "  Personname,Zonecode,Zonedes,Salecode,Saledes,Comments,Personmoneycode,"
            mSql = mSql & "  Personmoneyname ) VALUES ( "
            mSql = mSql & "?,"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "" & TxtQuan.Value & ","
            mSql = mSql & "" & TxtAmount.Value & ","
            mSql = mSql & "" & TxtPrice.Value & ","
            mSql = mSql & "" & TxtDown.Value & ","
            mSql = mSql & "" & TxtLoanmoney.Value & ","
            mSql = mSql & "" & TxtInterestrate.Value & ","
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Trx
                ' Clearing ensures the command carries exactly the 19 parameters added next and
                ' nothing from its earlier uses in this method.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                ' Only the first character of each combo's text is stored, as its code. A Stgroup
                ' entry whose text starts with "2" is stored as "2" and later selects the Car
                ' update.
                .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                .Parameters.AddWithValue("@Stgroup", Mid(ComboStgroup.Text, 1, 1))
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Interesttype", Mid(ComboInteresttype.Text, 1, 1))
                .Parameters.AddWithValue("@Paytype", Mid(ComboPaytype.Text, 1, 1))
                .Parameters.AddWithValue("@Paytypedes", TxtPaytypedes.Text)
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                .Parameters.AddWithValue("@Zonedes", TxtZonedes.Text)
                .Parameters.AddWithValue("@Salecode", TxtSalecode.Text)
                .Parameters.AddWithValue("@Saledes", TxtSaledes.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Personmoneycode", TxtPersonmoneycode.Text)
                .Parameters.AddWithValue("@Personmoneyname", TxtPersonmoneyname.Text)
                .ExecuteNonQuery()
            End With

            ' When a product reference is given, the stock item it names is tied to this contract
            ' according to the first character of Stgroup: 1 for Electronic by serial number, 2
            ' for Car by machine number, 3 for Property by ID, and 4 for Other. mSql starts empty,
            ' so any other group code runs nothing.
            If Trim(TxtRefproduct.Text).Length > 0 Then
                mSql = ""
                If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                    ' Marks the item with Arcardtype '2', sets its stock flag to 'Y' and sets
                    ' Refproduct to the contract number.
                    mSql = "Update Electronic Set Arcardtype = '2',Electronic_stock = 'Y',Refproduct=?"
                    mSql = mSql & " Where Electronic_SN = ?"
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    myCmd.Parameters.AddWithValue("@Electronic_SN", TxtRefproduct.Text)
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                    mSql = "Update Car Set Arcardtype = '2',Car_stock = 'Y',Refproduct=?"
                    mSql = mSql & " Where Car_machineno = ?"
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    myCmd.Parameters.AddWithValue("@Car_machineno", TxtRefproduct.Text)
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                    mSql = "Update Property Set Arcardtype = '2',Property_stock = 'Y',Refproduct=?"
                    mSql = mSql & " Where PropertyID = ?"
                    myCmd.Parameters.Clear()
                    myCmd.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    myCmd.Parameters.AddWithValue("@PropertyID", TxtRefproduct.Text)
                End If
                ' For Other items the update depends on Stocktype: type "1" is counted stock, and
                ' type "2" is a single item tied to the contract like the other groups.
                If Mid(ComboStgroup.Text, 1, 1) = "4" Then
                    mtypeproduct = ""
                    mcarremain = 0
                    mSql = "Select * From Other Where OtherID=?"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                        myRead = .ExecuteReader
                    End With

                    myRead.Read()
                    If myRead.HasRows Then
                        mtypeproduct = CStr(myRead.Item("Stocktype"))
                        ' If the OtherID is not found, mtypeproduct stays empty and mcarremain
                        ' stays 0.
                        mcarremain = CDec(myRead.Item("Stockremain"))
                    End If
                    myRead.Close()

                    If mtypeproduct = "1" Then
                        ' Counted stock loses the contract quantity, so a Stockremain of 10 with a
                        ' quantity of 3 is written as 7. Other_stock becomes 'N' and Refproduct is
                        ' left unchanged.
                        mSql = "Update Other Set Other_stock = 'N',Stockremain=" & mcarremain - TxtQuan.Value & " "
                        mSql = mSql & "Where OtherID = ?"
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                    End If
                    If mtypeproduct = "2" Then
                        ' A single item gets Refproduct set to the contract number and its
                        ' remaining stock set to 0.
                        mSql = "Update Other Set Arcardtype = '2',Other_stock = '" & "Y" & "',Refproduct=?"
                        mSql = mSql & ",Stockremain=" & 0 & " "
                        mSql = mSql & "Where OtherID = ?"
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                        myCmd.Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                    End If
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = Trx
                    ' The statement runs only when one of the branches above has built one.
                    If mSql.Length > 0 Then .ExecuteNonQuery()
                End With
            End If

            ' The grid is walked by moving the focused row forward from the first row with
            ' MoveNext and reading each cell from the focused row, so the loop depends on focus
            ' starting at the top.
            GridViewCard.MoveFirst()
            For i = 0 To GridViewCard.RowCount - 1
                ' Rows whose Item is 0 are skipped, and every other row becomes one Loancarddetail
                ' row. Only Contractno and RefNo are parameters; the date goes through CheckDate
                ' and the numbers are written into the SQL text.
                If GridViewCard.GetFocusedRowCellValue("Item") <> 0 Then
                    mSql = "INSERT INTO Loancarddetail ( Contractno, Item, Daypay, RefNo,Totalday,Loan, Interest , "
                    mSql = mSql & " Loan_pay, Interest_pay, Loan_remain , "
                    mSql = mSql & " Interest_remain, Totalremain ) Values (?,"
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                    mSql = mSql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                    mSql = mSql & "?,"
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Loan") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Interest") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Loan_pay") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Interest_pay") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Interest_remain") & ","
                    mSql = mSql & "" & "" & GridViewCard.GetFocusedRowCellValue("Totalremain") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        ' Concatenating with "" passes RefNo as a String even when the cell holds
                        ' Nothing.
                        .Parameters.AddWithValue("@RefNo", "" & GridViewCard.GetFocusedRowCellValue("RefNo"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCard.MoveNext()
            Next i
            ' Focus goes back to the first row after the walk.
            GridViewCard.MoveFirst()

            GridViewSecure.MoveFirst()
            For i = 0 To GridViewSecure.RowCount - 1
                ' Only rows with a non-empty SecuID are written, which drops the blank rows that
                ' SetTemp adds.
                If GridViewSecure.GetFocusedRowCellValue("SecuID") <> "" Then
                    mSql = "INSERT INTO Loancardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        .Parameters.AddWithValue("@SecuID", "" & GridViewSecure.GetFocusedRowCellValue("SecuID"))
                        .Parameters.AddWithValue("@Secutitle", "" & GridViewSecure.GetFocusedRowCellValue("Secutitle"))
                        .Parameters.AddWithValue("@Secuname", "" & GridViewSecure.GetFocusedRowCellValue("Secuname"))
                        .Parameters.AddWithValue("@Relations", "" & GridViewSecure.GetFocusedRowCellValue("Relations"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next i
            GridViewSecure.MoveFirst()
            '-----------------------------------------------------------------------------
            SaveLog("A", Trx)
            Trx.Commit()
            ' This reset means the next save draws no new number until mChkrundoc is set to "Y"
            ' again.
            mChkrundoc = "N"
            ' myClearText decides whether the form is emptied for the next contract after a
            ' successful save.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try because it can fail too, for example when the error came
            ' before BeginTransaction and Trx is Nothing; that failure is ignored.
            Try
                Trx.Rollback()
            Catch

            End Try
        Finally
            ' The connection is closed after both success and failure.
            myConn.Close()
        End Try
    End Sub

End Class
