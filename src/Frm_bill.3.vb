' Sets up the bill entry grids and saves a bill. SetTemp binds the detail and payment grids to
' their tables using placeholder RefNo 'Blank' and seeds 24 payment lines. SaveData checks whether
' Billhead already holds the current RefNo and hands off to AddData or EditData. SaveLog writes
' one audit row and must run on the open shared myConn, inside the caller's transaction.
Imports System.Data.OleDb
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Setting"
    Private Sub SetTemp()
        Try

            ' The shared connection is closed before it is replaced, so the old object is not left
            ' open when a new one is built from myStrConn.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn = New OleDb.OleDbConnection(myStrConn)
            myConn.Open()


            Dim mstrsql As String
            Dim mdadetail As OleDbDataAdapter
            Dim mdapay As OleDbDataAdapter

            Dim mdsdetail As DataSet
            Dim mdspay As DataSet

            ' Querying a placeholder RefNo binds the grid to the Billdetail column layout; any
            ' rows that do match that value would also be shown.
            mstrsql = "Select * From Billdetail  Where RefNo='Blank'"
            mdadetail = New OleDbDataAdapter(mstrsql, myConn)
            mdsdetail = New DataSet
            mdsdetail.Clear()
            mdadetail.Fill(mdsdetail, "Billdetail")
            GridControlDetail.DataSource = mdsdetail.Tables("Billdetail")


            mstrsql = "Select * From Billpay  Where RefNo='Blank'"
            mdapay = New OleDbDataAdapter(mstrsql, myConn)
            mdspay = New DataSet
            mdspay.Clear()
            mdapay.Fill(mdspay, "Billpay")
            GridControlPay.DataSource = mdspay.Tables("Billpay")

            ' Each AddNewRow focuses the new row, so the SetFocusedRowCellValue calls fill that
            ' row. Item numbers run 1 to 24, Accdays gets today's date as text and Paybymoney gets
            ' zero.
            For i As Integer = 1 To 24
                GridViewPay.AddNewRow()
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), CInt(i))
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Payby"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), CStr(Date.Now.Date))
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paybymoney"), 0.0)
            Next
            ' Moves focus back from row 24 to the first row.
            GridViewPay.MoveFirst()
            myConn.Close()


        Catch ex As Exception
            ' On any error the user sees the message text and the connection is closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "SaveData"
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub


    Private Sub SaveData()
        Try

            ' The save is skipped silently when the user has neither add nor edit rights.
            If (mCanadd = False And mCanedit = False) Then Exit Sub

            Dim mCmd As New OleDbCommand
            Dim mstrsql As String
            Dim myReader As OleDbDataReader

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the parameter name is only a label.
            mstrsql = "Select * From Billhead Where RefNo=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mstrsql
                .Connection = myConn
                .Parameters.AddWithValue("@RefNo", TxtRefNo.Text)

                myReader = .ExecuteReader
            End With

            myReader.Read()

            ' An existing RefNo leads to EditData and a new one to AddData. The reader is closed
            ' first because both use the same connection.
            If myReader.HasRows = False Then
                myReader.Close()
                AddData()
            Else
                myReader.Close()
                EditData()

            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The connection is closed here even after AddData or EditData, so their work must be
            ' finished by the time they return.
            myConn.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Trx must have been started on myConn. Joining it lets the log row commit or roll back with
    ''' the save.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim mCmd As New OleDbCommand
        Dim mstrsql As String

        ' The seven ? placeholders follow this column order, so the parameters below must be added
        ' in the same order.
        mstrsql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mstrsql = mstrsql & " Values (?,"
        mstrsql = mstrsql & "?,"
        mstrsql = mstrsql & "?,"
        mstrsql = mstrsql & "?,"
        mstrsql = mstrsql & "?,"
        mstrsql = mstrsql & "?,"
        mstrsql = mstrsql & "?)"

        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mstrsql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            ' Refdoc logs the contract number, not RefNo.
            .Parameters.AddWithValue("@Refdoc", TxtContractno.Text)
            .Parameters.AddWithValue("@Days", myModule.CheckDate(Date.Now))
            .Parameters.AddWithValue("@Times", myModule.Timenow)
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

#End Region

End Class
