' Part of the bill form that loads, numbers and edits one bill and its payment rows. ShowBill
' fills the header fields from Billhead and binds the Billdetail and Billpay rows for one RefNo to
' two grids. RunDoc proposes the next document number, and the button handlers add or renumber
' payment rows or start the payment calculation. The query methods share myConn: each one closes
' it, sets myStrConn on it, reopens it and closes it when done. The flag mChkLoop is set to False
' while code writes to the grids so that GridViewDetail_CellValueChanged ignores those writes.
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the proposed document number from the first Docno row: the prefix plus RunDigit of
    ''' the stored counter plus one, so a stored Billrecvdocrun of 41 passes 42 to RunDigit. The
    ''' stored counter is not written back here. Nothing happens when myRunDoc is "N".
    ''' </summary>
    Private Sub RunDoc()
        Dim SQL As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim myRead As OleDb.OleDbDataReader

        If myRunDoc = "N" Then
            Exit Sub
        End If

        Try
            With myConn
                ' An OleDbConnection's ConnectionString can only be changed while it is closed, so
                ' any connection left open by an earlier call is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            ' If the table is empty, Read returns False and TxtDocno keeps its previous text.
            If myRead.HasRows Then
                ' An account type starting with "N" takes the temporary-document prefix and
                ' counter. Any other value takes the receipt counter.
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = myRead("Billtempdocref") & RunDigit(myRead("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = myRead("Billrecvdocref") & RunDigit(myRead("Billrecvdocrun") + 1)
                End If

            End If

            myRead.Close()
            myConn.Close()

        Catch ex As Exception
            ' On any failure the exception message is shown as a warning and the connection is
            ' closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPay.Click
        ' The defaults below are written by code, so mChkLoop is turned off while they are written
        ' and turned back on after the row is filled.
        mChkLoop = False
        With GridViewPay
            .AddNewRow()
            ' RowCount already includes the new row, so with 3 existing rows the new row gets
            ' Itempay 4.
            .SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), .RowCount)
            .SetFocusedRowCellValue(GridViewPay.Columns("Payby"), "1")
            .SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
            .SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
            ' The date column receives today's date as a string, with no time part.
            .SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), CStr(Date.Now.Date))
            .SetFocusedRowCellValue(GridViewPay.Columns("Paybymoney"), 0.0)
        End With
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Renumbers Itempay as 1..RowCount in display order by walking the focused row. After row 2 of
    ''' 4 is deleted, the remaining rows become 1, 2, 3.
    ''' </summary>
    Private Sub BtnAdjitemPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemPay.Click
        With GridViewPay
            .MoveFirst()
            For i As Integer = 1 To GridViewPay.RowCount
                .SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), i)
                .MoveNext()
            Next
            .MoveFirst()
        End With
    End Sub

    ''' <summary>
    ''' Opens the seek dialog modally at a fixed position. After it closes, the bill code it left in
    ''' the shared myFormParameterStrA is loaded.
    ''' </summary>
    Private Sub BtnSeekDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim FrmFrmSeekbil As New Frm_seekbill
        FrmFrmSeekbil.Location = New Point(159, 101)
        FrmFrmSeekbil.ShowDialog(Me)
        ShowBill(myFormParameterStrA)
        ' Focus goes back to TxtRefNo, so leaving that box later runs ShowBill again with the text
        ' that is now loaded.
        TxtRefNo.Focus()
    End Sub

    Private Sub TxtRefNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.Leave
        ' Typing a reference and leaving the box loads that bill. An empty box makes ShowBill
        ' return at once.
        ShowBill(TxtRefNo.Text)
    End Sub

    ''' <summary>
    ''' Loads one bill by RefNo. If no Billhead row matches, the fields and grids keep whatever they
    ''' showed before.
    ''' </summary>
    Private Sub ShowBill(ByVal SeekCode As String)
        Dim SQL1 As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim myDta1 As OleDb.OleDbDataAdapter
        Dim myRead As OleDb.OleDbDataReader
        Dim mySet1 As DataSet
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            mChkLoop = False

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL1 = "Select * From Billhead " & _
                  " Where RefNo=? "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL1
                .Connection = myConn
                ' OleDb binds ? placeholders by position, so the parameter name does not matter.
                ' Only the order of the parameters counts.
                .Parameters.AddWithValue("?", SeekCode)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            If myRead.HasRows Then
                TxtRefNo.Text = myRead("RefNo")
                TxtDays.DateTime = myRead("Days")
                TxtContractno.Text = myRead("Contractno")
                TxtIDCard.Text = myRead("IDCard")
                TxtArtitle.Text = myRead("Artitle")
                TxtArname.Text = myRead("Arname")
                TxtAraddr1.Text = myRead("Araddr1")
                TxtAraddr2.Text = myRead("Araddr2")
                TxtArtel.Text = myRead("Artel")
                ' Taxtype is stored counting from 1 and the combo index counts from 0, so a stored
                ' 2 selects item index 1.
                ComboTaxtype.SelectedIndex = myRead("Taxtype") - 1
                TxtTaxrate.Value = myRead("Taxrate")
                ComboArtype.Text = myRead("Artype")
                TxtDocno.Text = myRead("Docno")
                TxtTotalpay.Value = myRead("Totalpay")
                TxtTotalreduce.Value = myRead("Totalreduce")
                TxtReduceclose.Value = myRead("Reduceclose")
                TxtTotalamount.Value = myRead("Totalamount")
                TxtTotaltrade.Value = myRead("Totaltrade")
                TxtTotaltax.Value = myRead("Totaltax")
                TxtTotalall.Value = myRead("Totalall")
                TxtDepositmoney.Value = myRead("Depositmoney")
                TxtRealpay.Value = myRead("Realpay")
                TxtUsercode.Text = myRead("Usercode")
                TxtUsername.Text = myRead("Username")
                TxtComments.Text = myRead("Comments")
                ' The header reader is closed before the adapters below run their queries on the
                ' same connection.
                myRead.Close()

                SQL1 = "Select * From Billdetail " & _
                       " Where RefNo=? "
                myDta1 = New OleDb.OleDbDataAdapter(SQL1, myConn)
                myDta1.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                mySet1 = New DataSet
                mySet1.Clear()
                myDta1.Fill(mySet1, "Billdetail")
                GridControlDetail.DataSource = mySet1.Tables("Billdetail")

                SQL1 = "Select * From Billpay " & _
                       " Where RefNo=?  Order by  Itempay "
                myDta1 = New OleDb.OleDbDataAdapter(SQL1, myConn)
                myDta1.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                mySet1 = New DataSet
                myDta1.Fill(mySet1, "Billpay")
                GridControlPay.DataSource = mySet1.Tables("Billpay")
            End If

            myRead.Close()
            mChkLoop = True
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Changes made while mChkLoop is False are ignored. This covers grid values written by code.
    ''' </summary>
    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        If mChkLoop = False Then
            Exit Sub
        End If

        If e.Column.Name = "Paytype" Then
            ' The first two characters of the chosen Paytype, from "01" to "12", pick the fixed
            ' Thai label written into Part. Any other code leaves Part unchanged.
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่างวด")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "03" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าประกัน")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "04" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าต่อภาษี")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "05" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าทำสัญญา")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "06" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าบริการ")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "07" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าเงินดาวน์")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "08" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่ามัดจำ")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "09" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปิดบัญชี")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "11" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าธรรมเนียม")
            End If
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "12" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าใช้จ่ายอื่นๆ")
            End If

        End If

        ' A change to Itemend first recalculates the payment from the items and then the tax. A
        ' change to Paymoney only recalculates the tax.
        If e.Column.Name = "Itemend" Then
            Call CalcPayByItem()
            Call CalTax()
        End If

        If e.Column.Name = "Paymoney" Then
            Call CalTax()
        End If
        ' The handler leaves mChkLoop set to True whatever it ran.
        mChkLoop = True
    End Sub


    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        ' mChkruntemp is set to "Y" before CalcItemmoney runs, for code that reads that flag.
        mChkruntemp = "Y"
        Call CalcItemmoney()
    End Sub

    ''' <summary>
    ''' Runs checks before CalcPaynow. It stops if the RefNo already exists in Billhead, or if the
    ''' contract's Cardstatus is 2, 3, 5 or 7. A contract with no Arcardhead row still goes on to
    ''' CalcPaynow. There is no Try block here, so a database error goes up to the calling button
    ''' handler.
    ''' </summary>
    Private Sub CalcItemmoney()
        Dim Sql As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim myRead As OleDb.OleDbDataReader
        Dim mStatusloan As String

        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        Sql = "Select * From Billhead Where RefNo=?"

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Sql
            .Connection = myConn
            .Parameters.AddWithValue("?", TxtRefNo.Text)
            myRead = .ExecuteReader()
        End With

        myRead.Read()
        If myRead.HasRows Then
            MessageBox.Show("ไม่สามารถคำนวณค่างวดนี้ได้เนื่องจากมีเอกสารนี้อยู่แล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myRead.Close()
            myConn.Close()
            Exit Sub
        End If
        myRead.Close()

        Sql = "Select * From Arcardhead Where Contractno=?"

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Sql
            .Connection = myConn
            ' The command is reused, so the RefNo parameter must be removed. Without this it would
            ' stay first in the list and bind to the Contractno placeholder.
            .Parameters.Clear()
            .Parameters.AddWithValue("?", TxtContractno.Text)
            myRead = .ExecuteReader()
        End With

        myRead.Read()
        If myRead.HasRows Then
            mStatusloan = myRead("Cardstatus")
            If mStatusloan = "2" Or mStatusloan = "3" Or mStatusloan = "5" Or mStatusloan = "7" Then
                MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myRead.Close()
                myConn.Close()
                Exit Sub
            End If
        End If
        myRead.Close()
        ' The connection is closed before CalcPaynow, which can then open it for its own queries.
        myConn.Close()

        Call CalcPaynow()

    End Sub

End Class
