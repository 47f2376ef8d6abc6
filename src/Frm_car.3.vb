' Maintains one vehicle record across the Car, Caraccs and CarOwn tables, all keyed by
' Car_machineno. It updates, deletes, prints and designs reports for that record, and edits the
' accessory grid and person lookup behind them. Each database method closes and reopens the shared
' myConn from myStrConn before it starts. Each checks its own permission flag first. Each writes
' an audit entry through SaveLog inside an OleDb transaction, with the code "E" for edit, "D" for
' delete, "P" for print or "S" for design. The edit treats the accessory grid and the owner text
' boxes as the full truth: it deletes the stored child rows and inserts them again.
Imports System.Data.OleDb

Partial Public Class Frm_car
    Inherits Form
#Region "EditData"
    ''' <summary>
    ''' Saves the form back to the database in one ReadCommitted transaction. It updates the Car
    ''' row, replaces every Caraccs row with the grid's non-blank rows, and replaces the CarOwn row
    ''' with the owner fields. Then it logs "E" and commits. Any exception rolls back all of these
    ''' steps together, so a half-saved record is not left behind.
    ''' </summary>
    Private Sub EditData()
        ' The permission flag is checked before any validation or prompt, so a user without edit
        ' rights sees nothing happen at all.
        If mCanedit = False Then
            Exit Sub
        End If
        Dim myCommand As New OleDbCommand
        Dim strSql As String
        Dim i As Integer
        Dim myTrans As OleDbTransaction = Nothing
        ' Car_machineno is the WHERE key for every statement below. An empty key would match no
        ' Car row and would still delete and insert child rows under an empty key, so the method
        ' stops here.
        If TxtCar_machineno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนนเลขเครื่องยนต์โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                ' The connection is closed first if it is already open, so each run starts from a
                ' fresh connection built from myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' OleDb binds "?" placeholders by position, not by name. The parameters added below
            ' must follow this column order exactly, with Car_machineno last for the WHERE clause.
            ' Car_machineno itself is never changed by this update.
            strSql = "Update Car Set "
            strSql += "Car_code=?,"
            strSql += "Car_part=?,"
            strSql += "Car_brandcode=?,"
            strSql += "Car_brand=?,"
            strSql += "Car_model=?,"
            strSql += "Car_color=?,"
            strSql += "Car_modelyear=?,"
            strSql += "Car_tankno=?,"
            strSql += "Car_gegis=?,"
            strSql += "Car_regno=?,"
            strSql += "Car_province=?,"
            strSql += " Car_expday=?,"
            strSql += " Car_expmonth=?,"
            strSql += " Car_insureday=?,"
            strSql += " Car_insuremonth=?,"
            strSql += " Car_status=?,"
            strSql += "Comments=?,"
            strSql += "Refproduct=?,"
            strSql += " Arcardtype=?,"
            strSql += "Car_cost=?,"
            strSql += "Other_cost=?,"
            strSql += "Free_cost=?,"
            strSql += "Broker=?,"
            strSql += "Totalcost=?,"
            strSql += "Totalprice=?,"
            strSql += "Car_stock=?,"
            strSql += "Car_locationcode=?,"
            strSql += "Car_locationdes=?,"
            strSql += "Car_pictpath=? "
            strSql += " Where Car_machineno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                ' The parameter names are labels only. What matters is that the 30 AddWithValue
                ' calls line up one-to-one with the 30 placeholders.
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
                ' Mid takes the leading characters of the combo text as the stored code. For
                ' example, a combo text of "05 ..." stores "05", and the status and type combos
                ' below keep only their first character.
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
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            ' The stored accessory rows are deleted and then inserted again from the grid. Grid
            ' rows the user removed therefore disappear from the database, and edited rows are
            ' rewritten rather than matched.
            strSql = "Delete From Caraccs "
            strSql += "Where Car_machineno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            ' Values are read through the focused row, so the loop moves the focus to the first
            ' row and then advances it one row per pass. It runs RowCount times.
            GridViewCaraccs.MoveFirst()
            For i = 0 To GridViewCaraccs.RowCount - 1
                ' Rows whose Accscode is empty are skipped. The blank rows created by the add
                ' button are therefore never saved unless a code is typed in.
                If GridViewCaraccs.GetFocusedRowCellValue("Accscode") <> "" Then
                    strSql = "Insert Into Caraccs(Car_machineno,Accscode,Accsdes,AccsSN,"
                    strSql = strSql & " Accscount,Accsquan)"
                    strSql = strSql & " Values (?,"
                    strSql = strSql & "?,"
                    strSql = strSql & "?,"
                    strSql = strSql & "?,"
                    strSql = strSql & "?,"
                    strSql = strSql & "?)"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                        ' Concatenating with "" turns a Nothing or DBNull cell into an empty
                        ' string for the text columns. Accsquan is passed as the raw cell value.
                        .Parameters.AddWithValue("@Accscode", "" & GridViewCaraccs.GetFocusedRowCellValue("Accscode"))
                        .Parameters.AddWithValue("@Accsdes", "" & GridViewCaraccs.GetFocusedRowCellValue("Accsdes"))
                        .Parameters.AddWithValue("@AccsSN", "" & GridViewCaraccs.GetFocusedRowCellValue("AccsSN"))
                        .Parameters.AddWithValue("@Accscount", "" & GridViewCaraccs.GetFocusedRowCellValue("Accscount"))
                        .Parameters.AddWithValue("@Accsquan", GridViewCaraccs.GetFocusedRowCellValue("Accsquan"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCaraccs.MoveNext()
            Next
            ' The focus is put back on the first grid row after the walk, so the user is not left
            ' on the last row.
            GridViewCaraccs.MoveFirst()
            ' The owner data is handled the same way: any existing CarOwn rows for the key are
            ' removed, and exactly one new row is inserted from the text boxes.
            strSql = "Delete From CarOwn "
            strSql += "Where Car_machineno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            ' 17 columns and 17 placeholders. The 17 parameters below must stay in this same
            ' order.
            strSql = "Insert Into CarOwn (Car_machineno,Personocc,Personoccname,Owntitle,Ownname,Ownaddr1,"
            strSql = strSql & " Ownaddr2,Owntel,Ownidcard,Ownicardexp,Givetitle,Givename,Giveaddr1, Giveaddr2,Givetel,"
            strSql = strSql & " Giveidcard,Giveidcardexp )"
            strSql = strSql & " Values (?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?)"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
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
            ' The log entry is written on the same transaction, so it is committed or rolled back
            ' together with the data changes.
            SaveLog("E", myTrans)
            myTrans.Commit()
            ' The form is cleared after a successful save only when myClearText is "Y". Otherwise
            ' the edited values stay on screen.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' If the failure happened before BeginTransaction, myTrans is still Nothing. Rollback
            ' then throws, and the empty inner handler swallows that exception.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
                Exit Sub
            Catch ex2 As Exception
            End Try
        Finally
            ' Runs on every path, including the Exit Sub inside the Catch, so the shared
            ' connection is always closed when the method returns.
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "DeleteData"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the car and its accessory and owner rows in one transaction, after confirming that
    ''' the car row exists. It then logs "D" and always clears the form.
    ''' </summary>
    Private Sub DeleteData()
        If Not mCandelete Then
            Exit Sub
        End If
        Dim dtrTemp As OleDbDataReader
        Dim myCommand As New OleDbCommand
        Dim strSql As String
        Dim myTrans As OleDbTransaction = Nothing
        If TxtCar_machineno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขเครื่องยนต์โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' This existence check runs outside the transaction, with a reader, before anything is
            ' deleted.
            strSql = "Select * From Car " & " Where Car_machineno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                dtrTemp = .ExecuteReader
            End With
            ' Read is called before HasRows. When no Car row matches, the message is shown and
            ' Finally closes the connection.
            dtrTemp.Read()
            If dtrTemp.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' The reader is closed before the same connection runs the delete commands,
                ' because an open reader occupies the connection.
                dtrTemp.Close()
            End If
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The Car, Caraccs and CarOwn deletes share one transaction, so either all three take
            ' effect or none does.
            strSql = "Delete From Car "
            strSql += "Where Car_machineno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            strSql = "Delete From Caraccs "
            strSql += "Where Car_machineno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            strSql = "Delete From CarOwn "
            strSql += "Where Car_machineno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                .ExecuteNonQuery()
            End With
            SaveLog("D", myTrans)
            myTrans.Commit()
            ' Unlike the edit, the form is cleared without checking myClearText, because the
            ' record no longer exists.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
                Exit Sub
            Catch ex2 As Exception
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "BtnOpenCar_pictpath_Click"
    ''' <summary>
    ''' Lets the user pick an image file, stores its path in TxtCar_pictpath (this path is what
    ''' EditData saves), and previews the image in InstallMap.
    ''' </summary>
    Private Sub BtnOpenCar_pictpath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenCar_pictpath.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' Cancelling the dialog leaves both the path and the picture unchanged.
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TxtCar_pictpath.Text = OpenFileDialog.FileName
        If TxtCar_pictpath.TextLength > 0 Then
            ' The old image is disposed before the new one loads. An image loaded with
            ' Image.FromFile keeps its file open until it is disposed.
            ClearPicture()
            Try
                ' A file that cannot be read as an image only shows a message. The path has
                ' already been written to the text box by this point.
                InstallMap.Image = Image.FromFile(TxtCar_pictpath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    Private Sub ClearPicture()
        ' Does nothing when no image is shown. Otherwise it disposes the image and sets the
        ' property to Nothing, so the disposed object is never drawn.
        If InstallMap.Image Is Nothing = False Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
    End Sub
#End Region
#Region "Print Data"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Chooses a report file, a query and a table name from the tab pages. It fills a DataSet for
    ''' the current Car_machineno, logs "P" in a transaction, and shows the report. For the
    ''' accessory and owner reports it first reads descriptive car fields from Car and passes them
    ''' in as report variables.
    ''' </summary>
    Private Sub PrintData()
        If Not mCanprint Then
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim dtr As OleDbDataReader
        Dim Showmodel_brand As String
        Dim Showmodel_part As String
        Dim Showmodel_color As String
        Dim Showmodel_modelyear As String
        Dim Showmodel_regno As String
        Dim Showmodel_carprovince As String
        Dim myFileRPT As String
        Dim mystrsql As String
        Dim myTableName As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' These If blocks are independent of each other. If more than one condition is true,
            ' the last matching block decides the report file, the query and the table.
            If TabPage1.Focus Then
                myFileRPT = myReportPath & "\Rep_car.mrt"
                mystrsql = "Select * From Car Where Car_machineno=? "
                myTableName = "Car"
            End If
            If TabPage2.Focus Then
                myFileRPT = myReportPath & "\Rep_Carpic.mrt"
                mystrsql = "Select * From Car Where Car_machineno=? "
                myTableName = "Car"
            End If
            ' The accessory and owner reports need the car's descriptive fields. The Car row is
            ' read first, and the method stops if it is missing.
            If TabPage3.Focus Then
                Dim myCmd1 As New OleDbCommand
                Dim mystrsql1 As String
                mystrsql1 = "Select * From Car Where Car_machineno=?"
                With myCmd1
                    .CommandType = CommandType.Text
                    .CommandText = mystrsql1
                    .Connection = myConn
                    .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                    dtr = .ExecuteReader
                End With
                dtr.Read()
                If dtr.HasRows Then
                    ' Concatenating with "" turns DBNull columns into empty strings, so the later
                    ' report variable assignments never receive DBNull.
                    Showmodel_part = "" & dtr.Item("Car_part")
                    Showmodel_brand = "" & dtr.Item("Car_brand")
                    Showmodel_color = "" & dtr.Item("Car_color")
                    Showmodel_modelyear = "" & dtr.Item("Car_modelyear")
                    Showmodel_regno = "" & dtr.Item("Car_regno")
                    Showmodel_carprovince = "" & dtr.Item("Car_province")
                    myFileRPT = myReportPath & "\Rep_caraccs.mrt"
                    mystrsql = "Select * From Caraccs Where Car_machineno=?"
                    myTableName = "Caraccs"
                    Showmodel_part = "" & Showmodel_part & ""
                    Showmodel_brand = "" & Showmodel_brand & ""
                    Showmodel_color = "" & Showmodel_color & ""
                    Showmodel_modelyear = "" & Showmodel_modelyear & ""
                    Showmodel_regno = "" & Showmodel_regno & ""
                    Showmodel_carprovince = "" & Showmodel_carprovince & ""
                Else
                    ' The connection is closed explicitly before exiting. Finally closes it again,
                    ' which has no further effect.
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' The reader must be closed before the data adapter below runs a new query on the
                ' same connection.
                dtr.Close()
            End If
            If TabPage4.Focus Then
                Dim myCmd1 As New OleDbCommand
                Dim mystrsql1 As String
                mystrsql1 = "Select * From Car Where Car_machineno=?"
                With myCmd1
                    .CommandType = CommandType.Text
                    .CommandText = mystrsql1
                    .Connection = myConn
                    .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                    dtr = .ExecuteReader
                End With
                dtr.Read()
                If dtr.HasRows Then
                    Showmodel_part = "" & dtr.Item("Car_part")
                    Showmodel_brand = "" & dtr.Item("Car_brand")
                    Showmodel_color = "" & dtr.Item("Car_color")
                    Showmodel_modelyear = "" & dtr.Item("Car_modelyear")
                    Showmodel_regno = "" & dtr.Item("Car_regno")
                    Showmodel_carprovince = "" & dtr.Item("Car_province")
                    myFileRPT = myReportPath & "\Rep_CarOwn.mrt"
                    mystrsql = "Select * From CarOwn Where Car_machineno=?"
                    myTableName = "CarOwn"
                    Showmodel_part = "" & Showmodel_part & ""
                    Showmodel_brand = "" & Showmodel_brand & ""
                    Showmodel_color = "" & Showmodel_color & ""
                    Showmodel_modelyear = "" & Showmodel_modelyear & ""
                    Showmodel_regno = "" & Showmodel_regno & ""
                    Showmodel_carprovince = "" & Showmodel_carprovince & ""
                Else
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                dtr.Close()
            End If
            ' The adapter's query has one positional placeholder. It is bound to the current
            ' Car_machineno exactly as in the queries above.
            myAdapter = New OleDbDataAdapter(mystrsql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
            myDs = New DataSet
            myAdapter.Fill(myDs, myTableName)
            ' An empty result set shows a message and produces no report, and no print log entry
            ' is written.
            If myDs.Tables(CStr(myTableName)).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' The connection is reopened here so that the log transaction starts on a fresh
            ' connection after the fill.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myTrans As OleDbTransaction
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The print is logged inside a transaction that is committed only after Show returns.
            ' A failure while loading or compiling the report therefore leaves no committed log
            ' entry.
            SaveLog("P", myTrans)
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(myFileRPT)
            ' Report variables are assigned by name after Load and Compile, on the compiled
            ' report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            ' The car header variables are set only when neither of the first two tab conditions
            ' is true, which matches the branches that filled them.
            If TabPage1.Focus = False And TabPage2.Focus = False Then
                report("ShowCar_part") = Showmodel_part
                report("ShowCar_brand") = Showmodel_brand
                report("ShowCar_color") = Showmodel_color
                report("ShowCar_modelyear") = Showmodel_modelyear
                report("ShowCar_regno") = Showmodel_regno
                report("ShowCar_province") = Showmodel_carprovince
            End If
            ' The DataSet table name (Car, Caraccs or CarOwn) has to match the data source the
            ' .mrt file expects.
            report.RegData(myDs)
            report.Show()
            myTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "DesignReport"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Uses the same tab-based choice of report file, query and table as PrintData, without the Car
    ''' existence check or the empty-result check. It registers the data, logs "S" in a transaction,
    ''' and opens the report designer.
    ''' </summary>
    Private Sub DesignReport()
        If Not mCandesign Then
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myFileRPT As String
        Dim mystrsql As String
        Dim myTableName As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' As in printing, these If blocks are independent, so the last true condition wins.
            If TabPage1.Focus Then
                myFileRPT = myReportPath & "\Rep_Car.mrt"
                mystrsql = "Select * From Car Where Car_machineno=?"
                myTableName = "Car"
            End If
            If TabPage2.Focus Then
                myFileRPT = myReportPath & "\Rep_Carpic.mrt"
                mystrsql = "Select * From Car Where Car_machineno=?"
                myTableName = "Car"
            End If
            If TabPage3.Focus Then
                myFileRPT = myReportPath & "\Rep_Caraccs.mrt"
                mystrsql = "Select * From Caraccs Where Car_machineno=?"
                myTableName = "Caraccs"
            End If
            If TabPage4.Focus Then
                myFileRPT = myReportPath & "\Rep_CarOwn.mrt"
                mystrsql = "Select * From CarOwn Where Car_machineno=?"
                myTableName = "CarOwn"
            End If
            ' The fill runs even when no rows match. The designer then opens with an empty table
            ' of the right name.
            myAdapter = New OleDbDataAdapter(mystrsql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
            myDs = New DataSet
            myAdapter.Fill(myDs, myTableName)
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myTrans As OleDbTransaction
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The design action is logged before the designer opens, and the log is committed only
            ' after Design returns.
            SaveLog("S", myTrans)
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(myFileRPT)
            report.RegData(myDs)
            report.Design()
            myTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Item Detail"
    ''' <summary>
    ''' Appends a grid row with blank text cells and a zero quantity. It stays unsaved by EditData
    ''' until an Accscode is entered.
    ''' </summary>
    Private Sub BtnAdditemCaraccs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemCaraccs.Click
        GridViewCaraccs.AddNewRow()
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscode"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsdes"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("AccsSN"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscount"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsquan"), 0.0)
    End Sub
    Private Sub BtnDeleteitemCaraccs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemCaraccs.Click
        ' Removes the focused row from the grid only. The database changes on the next EditData,
        ' which rewrites all accessory rows from the grid.
        GridViewCaraccs.DeleteRow(GridViewCaraccs.FocusedRowHandle)
    End Sub
#End Region
#Region "BtnPerson_ButtonClick "
    ''' <summary>
    ''' Opens the person search form modally at a fixed position, (159, 101). After it closes,
    ''' ShowPerson is called with whatever myFormParameterStrA holds at that moment.
    ''' </summary>
    Private Sub BtnPerson_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnPerson.ButtonClick
        Dim msgbox1 As New Frm_seekpersoncode
        msgbox1.Location = New Point(159, 101)
        ' ShowDialog blocks until the search form closes, so ShowPerson runs only after the user's
        ' choice is finished.
        msgbox1.ShowDialog(Me)
        ShowPerson(myFormParameterStrA)
    End Sub
#End Region
End Class
