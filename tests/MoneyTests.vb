Imports NorsaTor
Imports Stimulsoft.Report

' Receipts, tax invoices, deposits, services, appointments, discounts and direct mail, tried
' from the main window on a contract put in as Frm_arcard saves one.
Public Class MoneyTests
    ' Contract C001 of customer 1111 (no tax, fine type 2 at 50 an overdue instalment): three
    ' instalments of 1000, the first two overdue, the third not yet due.
    Private Shared Sub NewContract()
        ' Starts from a new database. Every row below is written straight with SQL.
        NewDatabase()
        ' Fine type 2 charges a flat 50 for each overdue instalment. This is where the extra 100
        ' in the 2100 totals below comes from.
        Exec("Update Fineformula Set Finetype2=50")
        Exec("Insert Into Arhistory (IDCard,Artitle,Arname,Araddr1,Araddr2,Artel) Values ('1111','นาย','สมชาย ใจดี','1 ถนนหนึ่ง','กรุงเทพ','0800000000')")
        ' The contract date is 90 days back, so all three due dates below fall after it.
        Exec("Insert Into Arcardhead (Contractno,Days,IDCard,Artitle,Arname,Artype,Cardstatus,Stgroup,Taxtype,Taxrate,Loan_pay,Interres_pay,Vat_pay,Pay,Payround,Finetype) " &
             "Values ('C001',?,'1111','นาย','สมชาย ใจดี','Y','1','2','3',0,900,100,0,1000,1000,'2')", CheckDate(Today.AddDays(-90)))
        ' Due dates are 30 × i − 75 days from today, which gives −45, −15 and +15. Instalments 1
        ' and 2 are therefore overdue and 3 is not yet due.
        For i As Integer = 1 To 3
            Exec("Insert Into Arcarddetail (Contractno,Item,Dateline,Totalday,Paymoney,RefNo,Refdoctax,Loan_remain,Interres_remain,Tax_remain,All_remain,Status) " &
                 "Values ('C001',?,?,0,1000,'','',0,0,0,0,'N')", i, CheckDate(Today.AddDays(30 * i - 75)))
        Next
    End Sub

    ' Contract C002 of customer 2222, a head only.
    Private Shared Sub SecondContract()
        ' A second customer and a contract head with no instalment rows, used only as a target to
        ' move a document onto.
        Exec("Insert Into Arhistory (IDCard,Artitle,Arname,Araddr1,Araddr2,Artel) Values ('2222','นาง','สมหญิง ใจงาม','','','')")
        Exec("Insert Into Arcardhead (Contractno,Days,IDCard,Artitle,Arname,Artype,Cardstatus,Stgroup,Taxtype,Taxrate,Loan_pay,Interres_pay,Vat_pay,Pay,Payround,Finetype) " &
             "Values ('C002',?,'2222','นาง','สมหญิง ใจงาม','Y','1','2','3',0,900,100,0,1000,1000,'2')", CheckDate(Today))
    End Sub

    ' Opens a receipt on C001 and lets the screen work out what is due.
    Private Shared Function NewReceipt(Optional ByVal quickBar As Boolean = False) As Frm_bill
        ' Either button opens the same receipt screen. The deposit test takes the quick bar path.
        If quickBar Then Main.BtnQ3.PerformClick() Else Main.ToolsBtnBill.PerformClick()
        Dim f As Frm_bill = CType(Opened("Frm_bill"), Frm_bill)
        f.TxtContractno.Text = "C001"
        ' Moving focus into and then out of the contract box fires its leave handling, which loads
        ' the contract before the amounts are worked out.
        f.TxtContractno.Focus() : f.TxtComments.Focus()
        f.BtnCalmoney.PerformClick()
        f.BtnAutorun.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ReceiptTakesTheDueInstalmentsWithFineInTwoPayTypes()
        NewContract()
        Using ui As New UiDriver
            Main.ToolsBtnBill.PerformClick()
            CType(Opened("Frm_bill"), Frm_bill).ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", ui.Messages.Last())
            Dim f As Frm_bill = NewReceipt()
            Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
            ' 2100 is the two overdue instalments of 1000 plus a fine of 50 on each: 2000 + 2 ×
            ' 50.
            Assert.Equal(2100D, f.TxtRealpay.Value)
            Dim pay = f.GridViewPay
            pay.MoveFirst()
            ' The first pay row keeps pay type 1 and takes 1100. The second is switched to type 3
            ' with 1000, so the rows add up to the 2100 due.
            pay.SetFocusedRowCellValue(pay.Columns("Paybymoney"), 1100D)
            pay.MoveNext()
            pay.SetFocusedRowCellValue(pay.Columns("Payby"), "3 = เช็ค")
            pay.SetFocusedRowCellValue(pay.Columns("Paybymoney"), 1000D)
            f.ToolStripSave.PerformClick()
            ' The reference box is empty after a save, so the receipt has to be found again before
            ' it can be printed or deleted.
            Assert.Equal("", f.TxtRefNo.Text)
            ' The first save on a new database takes number 1 in both runs, RF and RC, padded to
            ' five digits.
            Assert.Equal({"RF00001", "RC00001", "2100"}, Query("Select RefNo,Docno,Realpay From Billhead").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Assert.Equal({"1:1100", "3:1000"}, Query("Select Payby,Paybymoney From Billpay Order By Itempay").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).ToArray())
            ' Only the two instalments covered by the receipt turn to Y, and the third stays N.
            Assert.Equal({"Y", "Y", "N"}, Query("Select Status From Arcarddetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            ' The handler searches by contract for C001 and double-clicks the result, which loads
            ' that receipt back into the screen.
            ui.OnForm("Frm_seekbill", Sub(s)
                                          Dim seek As Frm_seekbill = CType(s, Frm_seekbill)
                                          seek.RadioButton3.Checked = True
                                          seek.TxtSeek.Text = "C001"
                                          seek.BtnSeek.PerformClick()
                                          seek.GridView.PerformDoubleClick()
                                      End Sub)
            f.BtnSeekDoc.PerformClick()
            Assert.Equal("RF00001", f.TxtRefNo.Text)
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, StiReport.LastReport.Tables("View_bill").Rows.Count)
            f.ToolStripDel.PerformClick()
            ' Deleting keeps the receipt row but sets its status to 2, and every instalment turns
            ' back to N.
            Assert.Equal("2", Query("Select Billstatus From Billhead").Rows(0)(0))
            Assert.Equal({"N", "N", "N"}, Query("Select Status From Arcarddetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        End Using
    End Sub
    <Fact>
    Public Sub TaxInvoiceIsIssuedFoundEditedCancelledAndPrinted()
        NewContract()
        Using ui As New UiDriver
            Main.BtnQ4.PerformClick()
            Dim f As Frm_billtax = CType(Opened("Frm_billtax"), Frm_billtax)
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", ui.Messages.Last())
            f.TxtContractno.Text = "C001"
            f.TxtContractno.Focus() : f.TxtComments.Focus()
            f.BtnCalmoney.PerformClick()
            f.BtnAutorun.PerformClick()
            ' The invoice total is the same 2100 as the receipt: two instalments plus two fines of
            ' 50.
            Assert.Equal(2100D, f.TxtTotalall.Value)
            f.ToolStripSave.PerformClick()
            Assert.Equal({"IV00001", "2100", "1"}, Query("Select Docno,Totalall,Billstatus From Billtaxhead").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            ' The invoice number is written onto each instalment it covers, items 1 and 2, while
            ' item 3 stays blank.
            Assert.Equal({"IV00001", "IV00001", ""}, Query("Select Refdoctax From Arcarddetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            ' The same search handler is registered again before every search click below.
            Dim find As Action(Of Form) = Sub(s)
                                              Dim seek As Frm_seekbilltax = CType(s, Frm_seekbilltax)
                                              seek.RadioButton3.Checked = True
                                              seek.TxtSeek.Text = "C001"
                                              seek.BtnSeek.PerformClick()
                                              seek.GridView.PerformDoubleClick()
                                          End Sub
            ui.OnForm("Frm_seekbilltax", find)
            f.BtnSeekDoc.PerformClick()
            Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
            f.TxtComments.Text = "แก้ไขแล้ว"
            ' Saving a found invoice updates it in place: one head with the new comment and still
            ' two detail rows.
            f.ToolStripSave.PerformClick()
            Assert.Equal("แก้ไขแล้ว", Query("Select Comments From Billtaxhead").Rows(0)(0))
            Assert.Equal(2, CInt(Query("Select Count(*) From Billtaxdetail").Rows(0)(0)))
            ' A found invoice moved onto another contract keeps the new contract and its edited rows when the box is left.
            SecondContract()
            ui.OnForm("Frm_seekbilltax", find)
            f.BtnSeekDoc.PerformClick()
            ' Focus goes into the box before C002 is typed. After one detail row is deleted, focus
            ' leaves again, and the check reads the new contract, its loaded name and the one row
            ' left.
            f.TxtContractno.Focus() : f.TxtContractno.Text = "C002"
            f.BtnDeleteDatail.PerformClick()
            f.TxtComments.Focus()
            Assert.Equal({"C002", "สมหญิง ใจงาม", "1"}, {f.TxtContractno.Text, f.TxtArname.Text, CStr(f.GridViewDetail.RowCount)})
            ' The invoice is looked up again from the database, which still holds it under C001
            ' because the move was never saved.
            ui.OnForm("Frm_seekbilltax", find)
            f.BtnSeekDoc.PerformClick()
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, StiReport.LastReport.Tables("View_billtax").Rows.Count)
            f.ToolStripDel.PerformClick()
            Assert.Equal("2", Query("Select Billstatus From Billtaxhead").Rows(0)(0))
            ' Cancelling sets the status to 2 and clears the invoice number from every instalment.
            Assert.Equal({"", "", ""}, Query("Select Refdoctax From Arcarddetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            ' A fine row moved onto an instalment not yet late bills that instalment as no fine.
            f.TxtContractno.Text = "C001"
            f.TxtContractno.Focus() : f.TxtComments.Focus()
            f.BtnCalmoney.PerformClick()
            Dim d = f.GridViewDetail
            d.MoveFirst() : d.MoveNext()
            Assert.StartsWith("02", CStr(d.GetFocusedRowCellValue("Paytype")))
            ' Moving the fine row onto item 3, which is due in 15 days, drops its fine. The total
            ' is then the 2000 of the instalments alone instead of 2100.
            d.SetFocusedRowCellValue(d.Columns("Item"), 3)
            d.SetFocusedRowCellValue(d.Columns("Itemend"), 3)
            Assert.Equal(2000D, f.TxtTotalpay.Value)
        End Using
    End Sub
    <Fact>
    Public Sub DepositsAreCutByAReceiptFoundPrintedAndDeleted()
        NewContract()
        Using ui As New UiDriver
            Main.ToolsBtnDeposit.PerformClick()
            Dim f As Frm_deposit = CType(Opened("Frm_deposit"), Frm_deposit)
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", ui.Messages.Last())
            f.TxtContractno.Text = "C001"
            ' Leaving the contract box loads the contract's instalments into the deposit grid.
            f.TxtContractno.Focus() : f.TxtPayround.Focus()
            Dim grid = f.GridViewDetail
            grid.MoveFirst()
            ' Deposits of 2000 on the first row and 1000 on the second, 3000 in all.
            grid.SetFocusedRowCellValue(grid.Columns("Deposit"), 2000D)
            grid.MoveNext()
            grid.SetFocusedRowCellValue(grid.Columns("Deposit"), 1000D)
            f.ToolStripSave.PerformClick()
            ' A new deposit has its whole amount still remaining.
            Assert.Equal({"1:2000:2000", "2:1000:1000"}, Query("Select Item,Deposit,Depositremain From Depositdetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray())

            ' This receipt is opened from the quick bar, and it sets the open deposits against
            ' what is due.
            Dim bill As Frm_bill = NewReceipt(True)
            Assert.Equal(2100D, bill.TxtDepositmoney.Value) ' no more than the receipt's total
            ' With 2100 of deposit set against a total of 2100, nothing is left to pay.
            Assert.Equal(0D, bill.TxtRealpay.Value)
            bill.ToolStripSave.PerformClick()
            ' Cutting goes by item. 2000 empties deposit 1 and marks it Y, and the last 100 comes
            ' from deposit 2, leaving 900 open.
            Assert.Equal({"1:2000:0:Y", "2:100:900:N"}, Query("Select Item,Cutdeposit,Depositremain,Status From Depositdetail Order By Item").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2) & ":" & r(3)).ToArray())
            bill.Close()

            ui.OnForm("Frm_seekarcard", Sub(s)
                                            Dim seek As Frm_seekarcard = CType(s, Frm_seekarcard)
                                            seek.RadioButton2.Checked = True
                                            seek.TxtSeek.Text = "C001"
                                            seek.BtnSeek.PerformClick()
                                            seek.GridView.PerformDoubleClick()
                                        End Sub)
            f.BtnSeekCard.PerformClick()
            Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
            ' The deposit now lists the receipt that cut it.
            Assert.Equal("RF00001", f.GridViewRef.GetRowCellValue(0, "RefNo"))
            f.ToolStripPrint.PerformClick()
            Assert.Equal(1, StiReport.LastReport.Tables("Depositdetail").Rows.Count) ' ChkPrint: the open deposits only
            f.ToolStripDel.PerformClick()
            ' Deleting the deposit removes both its detail rows and its receipt references.
            Assert.Equal(0, Query("Select * From Depositdetail").Rows.Count + Query("Select * From Depositref").Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub ServiceJobIsSavedFoundPrintedAndDeleted()
        NewContract()
        ' A service code with a unit price of 200.
        Exec("Insert Into Servicecode Values ('S01','ค่าติดตามหนี้',200)")
        Using ui As New UiDriver
            Main.ToolsBtnService.PerformClick()
            Dim f As Frm_service = CType(Opened("Frm_service"), Frm_service)
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! ", ui.Messages.Last())
            f.TxtContractno.Text = "C001"
            f.TxtContractno.Focus() : f.TxtDocno.Focus()
            Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
            Dim grid = f.GridViewDetail
            grid.MoveFirst()
            grid.SetFocusedRowCellValue(grid.Columns("Servicecode"), "S01")
            ' Two units at 200 give the total of 400 checked after saving.
            grid.SetFocusedRowCellValue(grid.Columns("Quan"), 2D)
            f.BtnAutorun.PerformClick()
            f.ToolStripSave.PerformClick()
            ' A saved job starts with status N.
            Assert.Equal({"SV00001", "S01", "ค่าติดตามหนี้", "400", "N"}, Query("Select Docno,Servicecode,Servicedes,Total,Status From View_service").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            ui.OnForm("Frm_seekservice", Sub(s)
                                             Dim seek As Frm_seekservice = CType(s, Frm_seekservice)
                                             seek.RadioButton2.Checked = True
                                             seek.TxtSeek.Text = "C001"
                                             seek.BtnSeek.PerformClick()
                                             seek.GridView.PerformDoubleClick()
                                         End Sub)
            f.BtnSeekDoc.PerformClick()
            Assert.Equal("SV00001", f.TxtDocno.Text)
            f.ToolStripPrint.PerformClick()
            Assert.Equal(1, StiReport.LastReport.Tables("View_service").Rows.Count)
            ' A found job moved onto another contract keeps the new contract when the box is left.
            SecondContract()
            ' As with the tax invoice, focus goes into the box before the new contract is typed
            ' and leaves it through the document box.
            f.TxtContractno.Focus() : f.TxtContractno.Text = "C002"
            f.TxtDocno.Focus()
            Assert.Equal({"C002", "สมหญิง ใจงาม"}, {f.TxtContractno.Text, f.TxtArname.Text})
            f.ToolStripDel.PerformClick()
            ' Deleting a job removes both its head and its detail rows.
            Assert.Equal(0, Query("Select * From Servicehead").Rows.Count + Query("Select * From Servicedetail").Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub AppointmentIsBookedFoundByDateEditedPrintedAndDeleted()
        NewContract()
        Exec("Insert Into Appointcode Values ('A1','นัดชำระเงิน')")
        Using ui As New UiDriver
            Main.ToolsBtnAppoint.PerformClick()
            Dim f As Frm_appoint = CType(Opened("Frm_appoint"), Frm_appoint)
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", ui.Messages.Last())
            ' Numbering runs before the date, code and contract are filled in.
            f.BtnAutorun.PerformClick()
            f.TxtDays.DateTime = Today.AddDays(3)
            f.TxtAppointcode.Text = "A1"
            ' Leaving the code box loads its description, which is saved with the appointment as
            ' checked below.
            f.TxtAppointcode.Focus() : f.TxtContractno.Focus()
            f.TxtContractno.Text = "C001"
            f.TxtPart1.Focus()
            f.TxtPart1.Text = "นัดชำระงวดที่ 1"
            f.ToolStripSave.PerformClick()
            Assert.Equal({"AP00001", "A1", "นัดชำระเงิน", "1", "สมชาย ใจดี"}, Query("Select Docno,Appointcode,Appointdes,ARcardtype,Arname From Appoint").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Dim find As Action(Of Form) = Sub(s)
                                              Dim seek As Frm_seekappoint = CType(s, Frm_seekappoint)
                                              ' Searching by date over the next seven days finds
                                              ' the appointment booked three days ahead.
                                              seek.RadioButton3.Checked = True
                                              seek.TxtBeginday.DateTime = Today
                                              seek.TxtEndday.DateTime = Today.AddDays(7)
                                              seek.BtnSeek.PerformClick()
                                              seek.GridView.PerformDoubleClick()
                                          End Sub
            ui.OnForm("Frm_seekappoint", find)
            f.BtnSeekDoc.PerformClick()
            ' The date comes back exactly as booked, with no time part.
            Assert.Equal(Today.AddDays(3), f.TxtDays.DateTime)
            f.TxtPart1.Text = "เลื่อนนัด"
            ' Saving a found appointment updates it in place, and a single row remains.
            f.ToolStripSave.PerformClick()
            Assert.Equal("เลื่อนนัด", Query("Select Part1 From Appoint").Rows(0)(0))
            ui.OnForm("Frm_seekappoint", find)
            f.BtnSeekDoc.PerformClick()
            f.ToolStripPrint.PerformClick()
            Assert.Equal(1, StiReport.LastReport.Tables("Appoint").Rows.Count)
            f.ToolStripDel.PerformClick()
            Assert.Equal(0, Query("Select * From Appoint").Rows.Count)
            ' A number typed after an automatic one is kept.
            f.TxtDocno.Text = "AP-HAND"
            f.ToolStripSave.PerformClick()
            Assert.Equal("AP-HAND", Query("Select Docno From Appoint").Rows(0)(0))
        End Using
    End Sub
    <Fact>
    Public Sub DiscountRatesAreSavedPrintedAndDeleted()
        NewDatabase()
        Using ui As New UiDriver
            Main.ToolsBtnReduce.PerformClick()
            Dim f As Frm_reduce = CType(Opened("Frm_reduce"), Frm_reduce)
            ' With the row removed, saving is refused with the message checked next.
            f.BtnDeleteItem.PerformClick()
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนข้อมูล โปรดตรวจสอบ ! ", ui.Messages.Last())
            ' Two rows are added: 50 with no VAT, then 40 with VAT 10.
            f.BtnAddItem.PerformClick()
            f.BtnAddItem.PerformClick()
            Dim grid = f.GridView
            grid.MoveFirst()
            grid.SetFocusedRowCellValue(grid.Columns("Interres"), 50D)
            grid.MoveNext()
            grid.SetFocusedRowCellValue(grid.Columns("Interres"), 40D)
            grid.SetFocusedRowCellValue(grid.Columns("Vat"), 10D)
            f.ToolStripSave.PerformClick()
            Assert.Equal({"1:50:0", "2:40:10"}, Query("Select Item,Interres,Vat From Reduce Order By Item").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray())
            ' The grid keeps its two rows after saving.
            Assert.Equal(2, f.GridView.RowCount)
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, StiReport.LastReport.Tables("Reduce").Rows.Count)
            f.ToolStripDel.PerformClick()
            ' Deleting removes every rate.
            Assert.Equal(0, Query("Select * From Reduce").Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub DirectMailIsMadeFoundEditedPrintedAndDeleted()
        NewContract()
        ' The second customer is added without a phone, since only the name and addresses are used
        ' here.
        Exec("Insert Into Arhistory (IDCard,Artitle,Arname,Araddr1,Araddr2) Values ('2222','นาง','สมศรี มีสุข','2 ถนนสอง','เชียงใหม่')")
        Using ui As New UiDriver
            Main.ToolsBtnDirectmail.PerformClick()
            Dim f As Frm_directmail = CType(Opened("Frm_directmail"), Frm_directmail)
            f.ToolStripSave.PerformClick()
            Assert.Equal("ไม่มีการป้อนรหัสการพิมพ์ โปรดตรวจสอบ ! ", ui.Messages.Last())
            f.TxtDirectmailcode.Text = "DM1"
            f.TxtDirectmaildes.Text = "แจ้งวันหยุด"
            Dim grid = f.GridViewDetail
            grid.MoveFirst()
            ' Typing an ID into the row fills in that customer's name, which is saved with it
            ' below.
            grid.SetFocusedRowCellValue(grid.Columns("IDCard"), "1111")
            grid.MoveNext()
            ui.OnForm("Frm_seekarhistory", Sub(s)
                                               Dim seek As Frm_seekarhistory = CType(s, Frm_seekarhistory)
                                               seek.RadioButton2.Checked = True
                                               seek.TxtSeek.Text = "2222"
                                               seek.BtnSeek.PerformClick()
                                               seek.GridView.PerformDoubleClick()
                                           End Sub)
            ' The row's button opens the customer search, and the handler above places customer
            ' 2222 into the second row.
            f.RepositoryItemButtonEdit1.PerformClick()
            f.ToolStripSave.PerformClick()
            Assert.Equal({"1111:สมชาย ใจดี", "2222:สมศรี มีสุข"}, Query("Select IDCard,Arname From Directmaildetail Order By IDCard").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).ToArray())
            Dim find As Action(Of Form) = Sub(s)
                                              Dim seek As Frm_seekdirectmail = CType(s, Frm_seekdirectmail)
                                              seek.TxtSeek.Text = "วันหยุด"
                                              seek.BtnSeek.PerformClick()
                                              seek.GridView.PerformDoubleClick()
                                          End Sub
            ui.OnForm("Frm_seekdirectmail", find)
            f.BtnSeekDoc.PerformClick()
            Assert.Equal("DM1", f.TxtDirectmailcode.Text)
            ' The first row, customer 1111, is removed, and the mail is saved again with 2222
            ' alone.
            f.GridViewDetail.MoveFirst()
            f.BtnDeleteDatail.PerformClick()
            f.ToolStripSave.PerformClick()
            Assert.Equal({"2222"}, Query("Select IDCard From Directmaildetail").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            ui.OnForm("Frm_seekdirectmail", find)
            f.BtnSeekDoc.PerformClick()
            f.ToolStripPrint.PerformClick()
            ' The printed view carries the remaining customer's second address line.
            Assert.Equal("เชียงใหม่", StiReport.LastReport.Tables("View_directmail").Rows(0)("Araddr2s"))
            f.ToolStripDel.PerformClick()
            Assert.Equal(0, Query("Select * From Directmailhead").Rows.Count + Query("Select * From Directmaildetail").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingReceiptTakesTheDiscountAndDepositAndItsCancelGivesThemBack()
        NewContract()
        ' Instalment 1 carries 300 of interest still to come, and the closing discount is worked
        ' from it.
        Exec("Update Arcarddetail Set Interres_remain=300 Where Item=1")
        ' A discount rate row: item 1, interest 50, VAT 0.
        Exec("Insert Into Reduce Values (1,50,0)")
        ' An open deposit of 500 on C001 with nothing cut yet.
        Exec("Insert Into Depositdetail Values ('C001',1,?,'',500,0,500,'N')", CheckDate(Today))
        Using ui As New UiDriver
            Dim f As Frm_bill = NewReceipt()
            f.GridViewDetail.MoveFirst()
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Itemend"), 3D) ' pay off all three
            Assert.Equal(150D, f.TxtReduceclose.Value) ' 50 % of the interest still to come
            ' Three instalments of 1000 plus two fines of 50 make 3100. Less the 150 discount and
            ' the 500 deposit, 2450 is left to pay.
            Assert.Equal(3100D - 150D - 500D, f.TxtRealpay.Value)
            f.ToolStripSave.PerformClick()
            ' Paying every instalment closes the contract with status 2 and uses the deposit up in
            ' full.
            Assert.Equal("2", Query("Select Cardstatus From Arcardhead").Rows(0)(0))
            Assert.Equal("0:Y", Query("Select Depositremain,Status From Depositdetail").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).Single())
            ' Loading the closed contract again is refused with the message checked next.
            f.TxtContractno.Text = "C001"
            f.BtnCalmoney.PerformClick()
            Assert.Equal("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", ui.Messages.Last())
            ' The receipt is found by its reference number, loaded when the box is left, and then
            ' cancelled.
            f.TxtRefNo.Text = "RF00001"
            f.TxtRefNo.Focus() : f.TxtComments.Focus()
            f.ToolStripDel.PerformClick()
            ' Cancelling the closing receipt reopens the contract and turns every instalment back
            ' to N. It also drops the deposit reference and gives back the 500.
            Assert.Equal("1", Query("Select Cardstatus From Arcardhead").Rows(0)(0))
            Assert.Equal(0, Query("Select * From Arcarddetail Where Status='Y'").Rows.Count + Query("Select * From Depositref").Rows.Count)
            Assert.Equal("500:N", Query("Select Depositremain,Status From Depositdetail").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).Single())
        End Using
    End Sub

    <Fact>
    Public Sub TemporaryReceiptRunsItsOwnNumberAndRoundsThePay()
        NewContract()
        ' Run numbers are padded to three digits here, so RF042 rather than RF00042.
        myRunDigit = "3"
        ' With Artype N, the receipt takes a BT number from its own counter and leaves the receipt
        ' counter untouched.
        Exec("Update Arcardhead Set Artype='N'")
        ' The counters start at 41 and 8, so the next numbers are 42 and 9.
        Exec("Update Docno Set Refnodocrun=41, Billtempdocrun=8")
        ' A fine of 50.4 on each of the two overdue instalments gives 2000 + 100.8 = 2100.8, which
        ' is paid as 2101.
        Exec("Update Fineformula Set Finetype2=50.4")
        Using ui As New UiDriver
            Dim f As Frm_bill = NewReceipt()
            Assert.Equal(2100.8D, f.TxtTotalall.Value)
            Assert.Equal(2101D, f.TxtRealpay.Value)
            f.ToolStripSave.PerformClick()
            Assert.Equal("RF042:BT009", Query("Select RefNo,Docno From Billhead").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).Single())
            ' Both counters move on by one, while Billrecvdocrun stays 0 because no RC number was
            ' used.
            Assert.Equal("42:9:0", Query("Select Refnodocrun,Billtempdocrun,Billrecvdocrun From Docno").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).Single())
        End Using
    End Sub
    <Fact>
    Public Sub FineFollowsTheContractsFineType()
        NewContract()
        Exec("Update Fineformula Set Finetype1=2, Finetype3=5")
        ' Each fine type is set on the contract in turn, and CalcFine is called for today on a new
        ' connection.
        Dim fines As New List(Of Decimal)
        For Each type As String In {"1", "2", "3", "4"}
            ' Type 1 gives 20 (2 % of 1000) plus 20.4 (2 % of 1020), 40.4 in all. Type 3 gives 5 %
            ' of 1000 × 2 = 100, and type 4 gives 10 × 2 = 20.
            Exec("Update Arcardhead Set Finetype=?", type)
            fines.Add(CalcFine(New OleDb.OleDbConnection(myStrConn), "C001", Today))
        Next
        ' 1: 2 % a month on what is due plus the fine so far; 2: 50 an overdue instalment;
        ' 3: 5 % of an instalment times the instalments overdue; 4: 1 % of that.
        Assert.Equal({40.4D, 100D, 100D, 20D}, fines.ToArray())
    End Sub
End Class
