Imports NorsaTor
Imports Stimulsoft.Report

' Customers and contracts: customer history, hire-purchase cards, the instalment calculator and
' loan cards, tried from the main window as a user would, and the rules they rest on.
Public Class ContractTests
    Private Shared Function Column(ByVal sql As String, ByVal ParamArray values() As Object) As Object()
        ' Returns the first column of each result row with the values in their database types. The
        ' asserts therefore compare Decimal, Long or String values as they come.
        Return Query(sql, values).Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray()
    End Function

    ' Two customers as the history screen leaves them (no empty columns).
    Private Shared Sub Customers()
        ' Empty strings rather than nulls fill the address and phone columns.
        Query("Insert Into Arhistory(IDCard,Artitle,Arname,Araddr1,Araddr2,Artel) Values " &
              "('1100','นาย','สมชาย ใจดี','','',''),('1200','นาง','สมหญิง ใจงาม','','','')")
    End Sub

    ' A hire-purchase contract of customer 1100, its head complete as the card screen reads it:
    ' unpaid monthly instalments of 1000 from firstDue, fine type as given, no tax.
    Private Shared Sub Contract(ByVal no As String, ByVal finetype As String, ByVal firstDue As Date, ByVal count As Integer)
        ' The head row is written by position, so every column is given in table order. firstDue
        ' goes through CheckDate both here and for each instalment.
        Query("Insert Into Arcardhead Values (?,?,'1100','นาย','สมชาย ใจดี','Y','1','2','',1,0,0,0,0,0,'2','2',?,0,0,0,'3',7,0,0,900,100,0,1000,1000,1,'1','','','','','','','','',?,?)",
              no, CheckDate(firstDue), count, finetype, CheckDate(firstDue))
        For i = 1 To count
            ' Instalment i falls due i − 1 months after firstDue, each 1000 with status N. A
            ' contract started two months back therefore has three instalments due by today.
            Query("Insert Into Arcarddetail(Contractno,Item,Dateline,Paymoney,Refdoctax,Status) Values (?,?,?,1000,'','N')",
                  no, i, CheckDate(firstDue.AddMonths(i - 1)))
        Next
    End Sub

    ' Double-clicks the first row a seek dialog finds (after its Seek button when it has one).
    Private Shared Sub PickFirst(ByVal ui As UiDriver, ByVal name As String)
        ui.OnForm(name, Sub(f)
                            Dim seek = f.Controls.Find("BtnSeek", True)
                            ' Where a seek screen has a Seek button, it is clicked first so the
                            ' grid lists rows before the double-click.
                            If seek.Length > 0 Then CType(seek(0), Button).PerformClick()
                            ' The grid view is read through the form's non-public _GridView field,
                            ' which lets one helper serve every seek form.
                            CType(f.GetType().GetField("_GridView", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DevExpress.XtraGrid.Views.Grid.GridView).PerformDoubleClick()
                        End Sub)
    End Sub

    ' Types a value into a box and tabs on, so the box's Leave handler runs.
    Private Shared Sub Type(ByVal box As DevExpress.XtraEditors.CalcEdit, ByVal value As Decimal, ByVal nextBox As Control)
        box.Focus()
        ' Setting the value while the box has focus and then moving focus is what raises Leave.
        ' Setting Value alone would not.
        box.Value = value
        nextBox.Focus()
    End Sub

    <Fact>
    Public Sub CustomerHistoryAddEditFindDeletePrint()
        NewDatabase()
        Using ui As New UiDriver
            Main.ToolsBtnArhistory.PerformClick()
            Dim f As Frm_arhistory = CType(Opened("Frm_arhistory"), Frm_arhistory)
            ' The third save reuses ID 1100, so it edits that customer's name and two customers
            ' remain.
            For Each c In {({"1100", "สมชาย ใจดี"}), ({"1200", "สมหญิง ใจงาม"}), ({"1100", "สมชาย ใจเย็น"})}
                f.TxtIDCard.Text = c(0)
                f.TxtArname.Text = c(1)
                f.ToolStripSave.PerformClick()
            Next
            Assert.Equal({"สมชาย ใจเย็น", "สมหญิง ใจงาม"}, Column("Select Arname From Arhistory Order By IDCard"))
            ui.OnForm("Frm_seekarhistory", Sub(s)
                                               ' Part of a name is enough to find the customer.
                                               CType(s, Frm_seekarhistory).TxtSeek.Text = "หญิง"
                                               CType(s, Frm_seekarhistory).BtnSeek.PerformClick()
                                               CType(s, Frm_seekarhistory).GridView.PerformDoubleClick()
                                           End Sub)
            f.BtnSeekIDCard.PerformClick()
            Assert.Equal("สมหญิง ใจงาม", f.TxtArname.Text)
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"1200"}, StiReport.LastReport.Tables("Arhistory").Rows.Cast(Of DataRow).Select(Function(r) r("IDCard")).ToArray())
            f.ToolStripDel.PerformClick()
            Assert.Equal({"1100"}, Column("Select IDCard From Arhistory"))
            ' The program log gets one entry for each of the three saves, the print and the
            ' delete, in that order. Finding a customer writes none.
            Assert.Equal({"A", "A", "E", "P", "D"}, Column("Select Eventdata From Programlog Order By Item"))
        End Using
    End Sub

    <Fact>
    Public Sub HirePurchaseCardForACarSavedFoundEditedPrintedDeleted()
        NewDatabase()
        Customers()
        Query("Insert Into Car(Car_machineno,Car_brand,Totalprice,Car_stock) Values ('MC-01','Toyota',120000,'N')")
        Using ui As New UiDriver
            Main.BtnQ2.PerformClick()
            Dim f As Frm_arcard = CType(Opened("Frm_arcard"), Frm_arcard)
            f.BtnAutorun.PerformClick()
            ' Saving before a customer is chosen stores nothing. The one error message it raises
            ' is counted at the end of the test.
            f.ToolStripSave.PerformClick() ' no customer yet
            Assert.Empty(Query("Select * From Arcardhead").Rows)
            PickFirst(ui, "Frm_seekarhistory")
            f.BtnIDCard.PerformClick()
            f.ComboStgroup.SelectedIndex = 1
            PickFirst(ui, "Frm_seekcar")
            f.BtnSeekRefdoc.PerformClick()
            ' The car's price of 120000 less the down payment of 20000 leaves the loan of 100000.
            ' At 1 a month over 10 months the interest is 10000, and 110000 over 10 rounds gives
            ' the asserted 11000, so the tax type at index 2 adds nothing.
            Type(f.TxtDown, 20000, f.ComboInteresttype)
            f.ComboInteresttype.SelectedIndex = 1 ' monthly rate, monthly instalments
            Type(f.TxtInterestrate, 1, f.TxtPayment)
            Type(f.TxtPayment, 10, f.ComboTaxtype)
            f.ComboTaxtype.SelectedIndex = 2
            f.TabControl1.SelectedTab = f.TabPage2
            f.BtnCalitem.PerformClick()
            ' Naming 1200 as guarantor by ID is enough for the saved guarantor to carry that
            ' customer's name.
            f.GridViewSecure.SetFocusedRowCellValue(f.GridViewSecure.Columns("SecuID"), "1200")
            f.ToolStripSave.PerformClick()
            Assert.Equal({"HP00001"}, Column("Select Contractno From Arcardhead Where IDCard='1100' And Loan=100000 And Payround=11000"))
            Assert.Equal(10, Query("Select * From Arcarddetail Where Contractno='HP00001'").Rows.Count)
            Assert.Equal({"สมหญิง ใจงาม"}, Column("Select Secuname From Arcardsecure"))
            ' Saving marks the car with the contract as taken. Deleting the contract below puts
            ' Car_stock back to N and removes its instalments.
            Assert.Equal({"HP00001"}, Column("Select Refproduct From Car Where Car_stock='Y'"))

            PickFirst(ui, "Frm_seekarcard")
            ' Reloading the card shows its customer and all ten instalments. Saving again edits
            ' only the head, and View_arcard still joins the ten instalments to the customer's
            ' name.
            f.BtnSeekCard.PerformClick()
            Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
            Assert.Equal(10, f.GridViewCard.RowCount)
            f.TxtComments.Text = "แก้ไข"
            f.ToolStripSave.PerformClick()
            Assert.Equal({"แก้ไข"}, Column("Select Comments From Arcardhead"))
            Assert.Equal(10, Query("Select * From View_arcard Where Arname='สมชาย ใจดี'").Rows.Count)
            PickFirst(ui, "Frm_seekarcard")
            f.BtnSeekCard.PerformClick()
            f.ToolStripPrint.PerformClick()
            Assert.Equal(10, StiReport.LastReport.Tables("View_arcard").Rows.Count)
            f.ToolStripDel.PerformClick()
            Assert.Empty(Query("Select * From Arcarddetail").Rows)
            Assert.Equal({"N"}, Column("Select Car_stock From Car"))
            Assert.Single(ui.Messages.Where(Function(m) m.StartsWith("ไม่สามารถจัดการข้อมูล"))) ' the card with no customer
        End Using
    End Sub

    <Fact>
    Public Sub CalculatorShowsWhatIsDueTodayWithItsFineAndHandsOverToTheReceipt()
        NewDatabase()
        Customers()
        ' Finetype1 is 2 and the contract has fine type 1. The instalments due two months and one
        ' month ago are late and the one due today is not, so 3000 is due with a fine of 20 and
        ' then 20.40, 40.40 in all.
        Query("Update Fineformula Set Finetype1=2")
        Contract("HP00007", "1", Today.AddMonths(-2), 6)
        Using ui As New UiDriver
            Main.ToolsBtnArcard.PerformClick()
            Dim card As Frm_arcard = CType(Opened("Frm_arcard"), Frm_arcard)
            card.TxtContractno.Text = "HP00007"
            card.ToolStripPaymoney.PerformClick()
            ' Pump runs between a click that opens a window and the lookup of that window.
            Pump(400)
            Dim c As Frm_arcardcalulate = CType(Opened("Frm_arcardcalulate"), Frm_arcardcalulate)
            ' Instalments 1 to 3 are due: 3 × 1000 = 3000. The label adds the fine: 3000 + 40.40 =
            ' 3,040.40.
            Assert.Equal({1D, 3D, 3000D, 40.4D}, {c.TxtBeginpay.Value, c.TxtEndpay.Value, c.TxtTotalpay.Value, c.TxtTotaladjust.Value})
            Assert.Equal("3,040.40", c.LabelRealpay.Text)
            ' The card is closed here, so the Frm_arcard found after BtnViewcard must be a newly
            ' opened one.
            card.Close()
            c.ToolStripPrint.PerformClick()
            Pump(400)
            Dim bill As Frm_bill = CType(Opened("Frm_bill"), Frm_bill)
            Assert.Equal("HP00007", bill.TxtContractno.Text)
            ' Once the receipt has the contract number, myFormParameterStrA is found empty.
            Assert.Equal("", myFormParameterStrA)
            bill.BtnViewcard.PerformClick()
            Pump(400)
            Assert.Equal("HP00007", CType(Opened("Frm_arcard"), Frm_arcard).TxtContractno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoanCardOpenedSavedFoundEditedPrintedDeleted()
        NewDatabase()
        Customers()
        Using ui As New UiDriver
            Main.ToolsBtnLoancard.PerformClick()
            Dim f As Frm_loancard = CType(Opened("Frm_loancard"), Frm_loancard)
            f.BtnAutorun.PerformClick()
            PickFirst(ui, "Frm_seekarhistory")
            f.BtnIDCard.PerformClick()
            ' At a rate of 2, each saved instalment row carries 1000 of interest, 2% of the 50000
            ' lent.
            Type(f.TxtPrice, 50000, f.TxtDown)
            Type(f.TxtInterestrate, 2, f.TxtComments)
            f.TabControl1.SelectedTab = f.TabPage2
            f.BtnCalitem.PerformClick()
            f.BtnAddCard.PerformClick()
            f.GridViewSecure.SetFocusedRowCellValue(f.GridViewSecure.Columns("SecuID"), "1200")
            f.ToolStripSave.PerformClick()
            Assert.Equal({"LN00001"}, Column("Select Contractno From Loancardhead Where IDCard='1100' And Loanmoney=50000"))
            Assert.Equal({1000D, 1000D}, Column("Select Interest_remain From Loancarddetail Order By Item"))
            Assert.Equal({"สมหญิง ใจงาม"}, Column("Select Secuname From Loancardsecure"))

            ' Seeking happens back on the first tab. Reloading shows the two instalment rows, and
            ' printing sends the same two rows from View_loancard.
            f.TabControl1.SelectedTab = f.TabPage1
            PickFirst(ui, "Frm_seekloancard")
            f.BtnSeekCard.PerformClick()
            Assert.Equal(2, f.GridViewCard.RowCount)
            f.TxtComments.Text = "แก้ไข"
            f.ToolStripSave.PerformClick()
            Assert.Equal({"แก้ไข"}, Column("Select Comments From Loancardhead"))
            PickFirst(ui, "Frm_seekloancard")
            f.BtnSeekCard.PerformClick()
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, StiReport.LastReport.Tables("View_loancard").Rows.Count)
            ' Deleting removes the head and its guarantors.
            f.ToolStripDel.PerformClick()
            Assert.Empty(Query("Select * From Loancardhead").Rows)
            Assert.Empty(Query("Select * From Loancardsecure").Rows)
        End Using
    End Sub

    ' Interest, tax and the instalment follow rate, term and tax type; the table steps by month
    ' from the first pay day and ends at nothing owed.
    <Fact>
    Public Sub InstalmentsFollowRateTermAndTax()
        NewDatabase()
        Using ui As New UiDriver
            Main.ToolsBtnArcard.PerformClick()
            Dim f As Frm_arcard = CType(Opened("Frm_arcard"), Frm_arcard)
            f.ComboArtype.SelectedIndex = 1 ' whole-baht instalments
            f.ComboInteresttype.Focus()
            f.ComboInteresttype.SelectedIndex = 1
            f.TxtLoan.Focus()
            ' At 1 percent a month over 12 months, 100000 earns 12000 interest. Tax on top is 7%
            ' of 112000, 7840, for 119840 in all, and 119840 / 12 = 9986.67 shows as 9987.
            f.TxtLoan.Value = 100000 : f.TxtInterestrate.Value = 1 : f.TxtPayment.Value = 12
            f.TxtFirstpayday.Focus()
            f.TxtFirstpayday.DateTime = #1/31/2027#
            f.TxtPayment.Focus()
            ' The pay day is taken from the first pay day's day of the month, 31.
            Assert.Equal(31D, f.TxtPayday.Value)
            f.BtnCalmoney.PerformClick() ' tax on top
            Assert.Equal({12000D, 7840D, 119840D, 9987D}, {f.TxtInteresting.Value, f.TxtVat.Value, f.TxtTotalall.Value, f.TxtPayround.Value})
            f.ComboTaxtype.SelectedIndex = 1 ' tax included
            ' With tax included the total stays 112000, and 112000 / 12 = 9333.33 shows as 9333.
            f.BtnCalmoney.PerformClick()
            Assert.Equal({112000D, 9333D}, {f.TxtTotalall.Value, f.TxtPayround.Value})
            f.TabControl1.SelectedTab = f.TabPage2
            f.BtnCalitem.PerformClick()
            Dim rows = CType(f.GridControlCard.DataSource, DataTable).Rows
            Assert.Equal(12, rows.Count)
            ' Keeping day 31, February falls back to its last day, 28 in 2027, and March returns
            ' to 31. The first row leaves 100000 − 100000 / 12 = 91666.67 of loan, and the last
            ' leaves nothing owed.
            Assert.Equal({#1/31/2027#, #2/28/2027#, #3/31/2027#}, {rows(0)("Dateline"), rows(1)("Dateline"), rows(2)("Dateline")})
            Assert.Equal({91666.67D, 0D}, {Math.Round(CDec(rows(0)("Loan_remain")), 2), CDec(rows(11)("All_remain"))})
            ' Passing through the interest type again keeps a payment type it still offers.
            f.TabControl1.SelectedTab = f.TabPage1
            f.ComboPaymenttype.SelectedIndex = 1
            f.ComboInteresttype.Focus() : f.TxtLoan.Focus()
            Assert.Equal("3 = ปี", f.ComboPaymenttype.Text)
        End Using
    End Sub

    ' The fine counts only unpaid instalments due by the day and late past the grace days, by the
    ' contract's fine type and the rates in Fineformula.
    <Fact>
    Public Sub FineFollowsFineformulaForLateUnpaidInstalments()
        NewDatabase()
        Customers()
        Query("Update Fineformula Set Finetype1=2, Finetype2=50, Finetype3=1")
        ' Each contract started three months ago with five instalments. With item 1 paid, items 2
        ' and 3, due two and one month back, are late, item 4 falls due today and item 5 is not
        ' due, giving 3000 due.
        Contract("HP1", "1", Today.AddMonths(-3), 5)
        Contract("HP2", "2", Today.AddMonths(-3), 5)
        Contract("HP0", "0", Today.AddMonths(-3), 5)
        Query("Update Arcarddetail Set Status='Y' Where Item=1")
        Dim conn As New OleDb.OleDbConnection(myStrConn)
        Assert.Equal(40.4D, CalcFine(conn, "HP1", Today)) ' 2% of 1000, then 2% of 1020
        Assert.Equal(100D, CalcFine(conn, "HP2", Today)) ' 50 for each of two late instalments
        Assert.Equal(0D, CalcFine(conn, "HP0", Today))
        Assert.Equal(3000D, CalcPaymoney(conn, "HP1", Today, "N"))
        ' With 35 grace days only item 2, about two months late, still counts, so the fine falls
        ' to 2% of 1000. Finally resets the global so later tests have no grace days.
        myDayadj = 35
        Try
            Assert.Equal(20D, CalcFine(conn, "HP1", Today))
        Finally
            myDayadj = 0
        End Try
    End Sub

    ' Running numbers: RunDigit pads to the digits set, and each card kind counts on in Docno only
    ' when a card is saved.
    <Fact>
    Public Sub RunningNumbersPadAndCountOnWhenSaved()
        NewDatabase()
        Customers()
        ' With five digits, numbers are zero-padded to five places, and a longer number such as
        ' 123456 comes back whole.
        Assert.Equal({"00009", "00010", "99999", "123456"}, {RunDigit(9), RunDigit(10), RunDigit(99999), RunDigit(123456)})
        myRunDigit = "3"
        Try
            ' myRunDigit is shared state, so it is set to "3" here and put back to "5" in Finally
            ' whether or not the asserts pass.
            Assert.Equal({"099", "100", "1000"}, {RunDigit(99), RunDigit(100), RunDigit(1000)})
        Finally
            myRunDigit = "5"
        End Try
        ' With the Docno counter at 41, autorun offers 42 but leaves Docno at 41 until a card is
        ' saved.
        Query("Update Docno Set Arcarddocrun=41")
        Using ui As New UiDriver
            Main.ToolsBtnArcard.PerformClick()
            Dim f As Frm_arcard = CType(Opened("Frm_arcard"), Frm_arcard)
            f.BtnAutorun.PerformClick()
            Assert.Equal("HP00042", f.TxtContractno.Text)
            Assert.Equal({41L}, Column("Select Arcarddocrun From Docno"))
            For Each id In {"1100", "1200"}
                ' Each save takes the next number and clears the form. Two saves give HP00042 and
                ' HP00043 and leave the counter at 43, while Loancarddocrun stays 0.
                f.BtnAutorun.PerformClick()
                f.TxtIDCard.Text = id
                f.ToolStripSave.PerformClick()
                Assert.Equal(0, f.TxtContractno.TextLength)
            Next
            Assert.Equal({"HP00042", "HP00043"}, Column("Select Contractno From Arcardhead Order By IDCard"))
            Assert.Equal({43L, 0L}, {Column("Select Arcarddocrun From Docno")(0), Column("Select Loancarddocrun From Docno")(0)})
        End Using
    End Sub
End Class
