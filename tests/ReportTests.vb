Imports NorsaTor
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid

' The report and printing screens, opened from the main window on rows shaped as the entry
' screens save them (Frm_car, Frm_electronic, Frm_property, Frm_other, Frm_arhistory, Frm_arcard,
' Frm_loancard, Frm_bill, Frm_billtax, Frm_deposit, Frm_service, Frm_appoint).
Public Class ReportTests
    ''' <summary>
    ''' The message every report screen here shows when its query finds no rows. A print that yields
    ''' Nothing is expected to add exactly one copy to ui.Messages, so the tests can count failed
    ''' prints by counting copies.
    ''' </summary>
    Private Const NoData As String = "ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! "

    ' Codes, two cars (HP-001's, sold, and one in stock), goods of each kind in stock, a buyer and a
    ' guarantor, a hire-purchase card with three instalments (the first paid), a loan card, a
    ' receipt, a cancelled receipt, a tax invoice, a deposit, a service charge and an appointment.
    Private Shared Sub Seed()
        ' Each test calls Seed before anything else, so each one builds on NewDatabase plus the
        ' inserts below.
        NewDatabase()
        ' The report screens read this global, and the hire-purchase card test compares it
        ' verbatim with the Companyname report variable.
        myCompanyName = "บริษัท ตัวอย่าง จำกัด"
        ' A 15-day margin. The due-instalment test expects a fine only on the instalment more than
        ' 15 days late at its end date, so changing this changes Adjmoney there.
        myDayadj = 15
        ' Most inserts give a value for every column in table order, so a column added to a table
        ' breaks its line. The unpaid instalments 2 and 3 name their columns and leave the others
        ' unset. Each instalment of 12305 is 10000 loan, 1500 interest and 805 VAT.
        For Each s As String In {
            "INSERT INTO Car_part VALUES ('C1','รถเก๋ง')", "INSERT INTO Car_brand VALUES ('B1','โตโยต้า')",
            "INSERT INTO Locationcode VALUES ('L1','โกดัง')", "INSERT INTO Zonecode VALUES ('Z1','เขต 1')",
            "INSERT INTO Servicecode VALUES ('S1','ค่าติดตาม',100)", "INSERT INTO Appointcode VALUES ('A1','นัดชำระ')",
            "INSERT INTO Car VALUES ('M1','C1','รถเก๋ง','B1','โตโยต้า','Vios','ขาว',2020,'T1','2020-01-10 00:00:00','กข 1','กรุงเทพ','05','03','05','03','1','','HP-001','1',300000,0,0,0,300000,400000,'Y','L1','โกดัง','')",
            "INSERT INTO Car VALUES ('M2','C1','รถเก๋ง','B1','โตโยต้า','Yaris','ดำ',2021,'T2','2021-01-10 00:00:00','กข 2','กรุงเทพ','10','07','10','07','1','','','',200000,0,0,0,200000,250000,'N','L1','โกดัง','')",
            "INSERT INTO CarOwn VALUES ('M1','1001','นาย สมชาย ใจดี','นาย','มานะ เจ้าของ','a1','a2','t','3001','01/01/2030','นาง','มานี ผู้ฝาก','a1','a2','t','3002','01/01/2030')",
            "INSERT INTO Electronic VALUES ('E1','EP','ทีวี','EB','โซนี่','X1','ดำ','32 นิ้ว','1','','','',10000,15000,'N','L1','โกดัง','')",
            "INSERT INTO Electronic VALUES ('E2','EP','ทีวี','EB','โซนี่','X1','ดำ','32 นิ้ว','1','','','',12000,15000,'N','L1','โกดัง','')",
            "INSERT INTO Property_part VALUES ('PP','ที่ดิน')", "INSERT INTO Other_part VALUES ('OP','เครื่องจักร')",
            "INSERT INTO Property VALUES ('P1','PP','ที่ดิน','โฉนด 1','d2','d3','d4','d5','LZ','บางนา','','นาย','เจ้าของ','a1','a2','t','','','',1000000,1500000,'N','')",
            "INSERT INTO Other VALUES ('O1','OP','เครื่องจักร','OB','ฮอนด้า','d1','d2','d3','d4','d5','1','','','',5000,8000,'เครื่อง','1',4,'','N','L1','โกดัง','')",
            "INSERT INTO Arhistory VALUES ('1001','1','บัตรประชาชน','2030-01-01 00:00:00','นาย','สมชาย ใจดี','ชาย','1980-03-05 00:00:00',46,'1','','',0,'ค้าขาย',30000,'1 ถนนหนึ่ง','กรุงเทพ','02','','','1 ถนนหนึ่ง','กรุงเทพฯ','','','','','1','1','','','')",
            "INSERT INTO Arhistory VALUES ('1002','1','บัตรประชาชน','2030-01-01 00:00:00','นาง','สมศรี ค้ำดี','ศรี','1975-08-01 00:00:00',51,'1','','',0,'ครู',20000,'2 ถนนสอง','นนทบุรี','02','','','2 ถนนสอง','นนทบุรี','','','','','1','3','','','')",
            "INSERT INTO Arcardhead VALUES ('HP-001','2026-12-01 00:00:00','1001','นาย','สมชาย ใจดี','Y','1','2','M1',1,400000,400000,100000,300000,5,'1','1',30,45000,45000,345000,'1',7,24150,369150,10000,1500,805,12305,12305,5,'1','เงินสด','001','Admin','Z1','เขต 1','001','Admin','','1','2026-12-05 00:00:00')",
            "INSERT INTO Arcarddetail VALUES ('HP-001',1,'2026-12-05 00:00:00',0,'2026-12-05 00:00:00',12305,'RF-001','IV-001',290000,43500,23345,356845,'Y')",
            "INSERT INTO Arcarddetail (Contractno,Item,Dateline,Totalday,Paymoney,RefNo,Refdoctax,Loan_remain,Interres_remain,Tax_remain,All_remain,Status) VALUES ('HP-001',2,'2027-01-05 00:00:00',0,12305,'','',280000,42000,22540,344540,'N')",
            "INSERT INTO Arcarddetail (Contractno,Item,Dateline,Totalday,Paymoney,RefNo,Refdoctax,Loan_remain,Interres_remain,Tax_remain,All_remain,Status) VALUES ('HP-001',3,'2027-02-05 00:00:00',0,12305,'','',270000,40500,21735,332235,'N')",
            "INSERT INTO Arcardsecure VALUES ('HP-001','1002','นาง','สมศรี ค้ำดี','พี่สาว')",
            "INSERT INTO Loancardhead VALUES ('LN-001','2026-12-01 00:00:00','1001','นาย','สมชาย ใจดี','1','5','',1,0,0,0,50000,2,'1','1','รายเดือน','001','Admin','Z1','เขต 1','001','Admin','','001','Admin')",
            "INSERT INTO Loancarddetail VALUES ('LN-001',1,'2026-12-03 00:00:00','RF-003',30,50000,1000,5000,1000,45000,0,45000)",
            "INSERT INTO Billhead VALUES ('RF-001','2026-12-05 00:00:00','HP-001','1001','นาย','สมชาย ใจดี','a1','a2','t','1',7,'1','IV-001',12305,0,0,12305,11500,805,12305,0,12305,'001','Admin','','1')",
            "INSERT INTO Billdetail VALUES ('RF-001','01',1,1,1,'ค่างวด',12305,10000,1500,805)",
            "INSERT INTO Billpay (RefNo,Payby,Paypart,Accnumber,Accdays,Paybymoney) VALUES ('RF-001','1','เงินสด','','',12305)",
            "INSERT INTO Billhead VALUES ('RF-002','2026-12-06 00:00:00','HP-001','1001','นาย','สมชาย ใจดี','a1','a2','t','1',7,'1','',500,0,0,500,500,0,500,0,500,'001','Admin','','2')",
            "INSERT INTO Billdetail VALUES ('RF-002','02',0,0,1,'ค่าปรับ',500,0,0,0)",
            "INSERT INTO Billtaxhead VALUES ('IV-001','2026-12-05 00:00:00','HP-001','1001','นาย','สมชาย ใจดี','a1','a2','t','1',7,12305,0,0,12305,11500,805,12305,'001','Admin','','1')",
            "INSERT INTO Billtaxdetail VALUES ('IV-001','01',1,1,1,'ค่างวด',12305,10000,1500,805)",
            "INSERT INTO Deposithead VALUES ('HP-001','1001','นาย','สมชาย ใจดี','a1','a2','t',12305)",
            "INSERT INTO Depositdetail VALUES ('HP-001',1,'2026-12-07 00:00:00','ฝากชำระ',1000,0,1000,'N')",
            "INSERT INTO Servicehead VALUES ('SV-001','HP-001','นาย','สมชาย ใจดี','a1','a2','t')",
            "INSERT INTO Servicedetail VALUES ('SV-001','2026-12-08 00:00:00','S1','ค่าติดตาม',1,100,100,'N','')",
            "INSERT INTO Appoint VALUES ('AP-001','2026-12-09 00:00:00','10:00','A1','นัดชำระ','1','HP-001','นาย','สมชาย ใจดี','นัดชำระงวด 2','','','','','001','Admin')"}
            ' Each statement runs on its own, in list order.
            Exec(s)
        Next
    End Sub

    ''' <summary>
    ''' Car stock by type. A type picked on the seek screen fills the begin code, and the stock
    ''' combo switches between the sold car and the one in stock. The designer gets both cars, and
    ''' an unknown type prints nothing.
    ''' </summary>
    <Fact>
    Public Sub CarStockByTypePicksTheTypeAndTheStockState()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_repcarstock)(Main.ToolsBtnRepCarstock)
            ' Pick only registers how to answer the seek screen. The screen opens on the next
            ' BtnSeekBegin click, so Pick must come first.
            Pick(ui, "Frm_seekcarpart")
            f.BtnSeekBegin.PerformClick()
            Assert.Equal("C1", f.TxtCodebegin.Text)
            ' The default stock state is Y, so only M1, the car sold on HP-001, is listed, with
            ' its buyer's name in Arnames.
            Dim sold = Click(f.ToolStripPrint)
            Assert.EndsWith("Rep_carstockbycode.mrt", sold.ReportFile)
            Assert.Equal({"M1|นาย สมชาย ใจดี"}, Rows(sold, "Car", "Car_machineno", "Arnames"))
            ' The condition line is compared exactly, including its inner spacing and its trailing
            ' space.
            Assert.Equal("ประเภทสินค้า : C1-รถเก๋ง     สถานะการตัดสต๊อก : Y = ตัด ", sold("ShowCondition"))
            ' Index 1 lists M2, the car whose stock flag is N.
            f.ComboCar_stock.SelectedIndex = 1
            Assert.Equal({"M2"}, Rows(Click(f.ToolStripPrint), "Car", "Car_machineno"))
            ' The designer's Car table ignores the stock state and holds both seeded cars.
            Assert.Equal(2, Click(f.ToolStripDesign).Tables("Car").Rows.Count)
            ' No car has type C9. The print returns Nothing and leaves one no-data message.
            f.TxtCodebegin.Text = "C9"
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Car stock by tax month, then by owner, with no messages on either path.
    ''' </summary>
    <Fact>
    Public Sub CarStockByTaxMonthAndByOwner()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_repcarstock)(Main.ToolsBtnRepCarstock)
            f.RadioButton6.PerformClick()
            ' M1's month fields hold '03' and M2's hold '07'; with index 2 only M1 is listed.
            f.ComboMonth.SelectedIndex = 2
            Assert.Equal({"M1"}, Rows(Click(f.ToolStripPrint), "Car", "Car_machineno"))
            f.RadioButton8.PerformClick()
            ' The first buyer row is taken as the owner code. The owner name comes through
            ' View_carown from the CarOwn row of M1.
            Pick(ui, "Frm_seekarhistory")
            f.BtnSeekBegin.PerformClick()
            Assert.Equal({"M1|มานะ เจ้าของ"}, Rows(Click(f.ToolStripPrint), "View_carown", "Car_machineno", "Ownname"))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Stock reports for electronics, property and other goods, each with its designer.
    ''' </summary>
    <Fact>
    Public Sub ElectronicPropertyAndOtherStock()
        Seed()
        Using ui As New UiDriver
            Dim e = Open(Of Frm_repelectronicstock)(Main.ToolsBtnRepElectronicstock)
            e.RadioButton6.PerformClick()
            ' In this mode the rows are grouped by kind. E1 and E2 share kind EP, giving one row
            ' with a count of 2 and a cost of 10000 + 12000 = 22000.
            Dim all = Click(e.ToolStripPrint)
            Assert.Equal({"EP|2|22000"}, Rows(all, "Electronic", "Electronic_code", "Cal_Code", "Electronic_cost"))
            e.RadioButton5.PerformClick()
            ' The serial range E2 to E9 leaves out E1.
            e.TxtCodebegin.Text = "E2" : e.TxtCodeend.Text = "E9"
            Assert.Equal({"E2"}, Rows(Click(e.ToolStripPrint), "Electronic", "Electronic_SN"))
            ' The serial mode opens its own layout in the designer.
            Assert.Equal("Designer - Rep_electronicstockbySN.mrt", Click(e.ToolStripDesign).Window.Text)
            Dim p = Open(Of Frm_reppropertystock)(Main.ToolsBtnRepPropertystock)
            Pick(ui, "Frm_seekpropertypart")
            p.BtnSeekBegin.PerformClick()
            ' P1's stock flag is N, and index 1 lists it.
            p.ComboProperty_stock.SelectedIndex = 1
            Assert.Equal({"P1|ที่ดิน"}, Rows(Click(p.ToolStripPrint), "Property", "PropertyID", "Property_part"))
            Assert.NotNull(Click(p.ToolStripDesign))
            Dim o = Open(Of Frm_repotherstock)(Main.ToolsBtnRepOtherstock)
            o.TxtCodebegin.Text = "OP"
            o.ComboOther_stock.SelectedIndex = 1
            ' Stockremain shows the 4 seeded in O1's row.
            Assert.Equal({"O1|4"}, Rows(Click(o.ToolStripPrint), "Other", "OtherID", "Stockremain"))
            Assert.NotNull(Click(o.ToolStripDesign))
            ' Another stock type matches no other goods, so one no-data message follows.
            o.ComboStocktype.SelectedIndex = 1
            Assert.Null(Click(o.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Hire-purchase cards by contract date, then by the due date of the last instalment.
    ''' </summary>
    <Fact>
    Public Sub HirePurchaseCardsByContractDateAndByLastDueDate()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_reparcard)(Main.ToolsBtnRepArcard)
            ' The contract date of HP-001, 1 Dec 2026, falls in this range.
            Range(f, #12/1/2026#, #12/31/2026#)
            Dim byDays = Click(f.ToolStripPrint)
            Assert.EndsWith("Rep_arcardbydays.mrt", byDays.ReportFile)
            Assert.Equal({"HP-001|สมชาย ใจดี"}, Rows(byDays, "Arcardhead", "Contractno", "Arname"))
            Assert.Equal("บริษัท ตัวอย่าง จำกัด", byDays("Companyname"))
            ' No contract is dated in January, so nothing prints.
            Range(f, #1/1/2027#, #1/31/2027#)
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
            f.RadioButton6.PerformClick()
            Range(f, #2/1/2027#, #2/28/2027#)
            ' The card's last instalment falls due in February; the last paid one is the first.
            Assert.Equal({"HP-001|2027-02-05|1|290000"}, Rows(Click(f.ToolStripPrint), "View_arcard", "Contractnos", "Datelines", "Item", "Loan_remains"))
            ' The due-date mode opens a different layout from the contract-date mode.
            Assert.Equal("Designer - Rep_arcardbydateline.mrt", Click(f.ToolStripDesign).Window.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Unpaid instalments due in a range carry the fine, the service charge and the deposit of
    ''' their contract.
    ''' </summary>
    <Fact>
    Public Sub DueInstalmentsCarryFinesServiceAndDeposit()
        Seed()
        ' Sets Finetype1 to 2 for the 2% fine the expectation uses; the rest of Fineformula stays
        ' as NewDatabase left it.
        Exec("UPDATE Fineformula SET Finetype1 = 2")
        Using ui As New UiDriver
            Dim f = Open(Of Frm_reparcardremain)(Main.ToolsBtnRepArcardremain)
            Range(f, #1/1/2027#, #2/15/2027#)
            ' Two instalments are due by 15 Feb; only the January one is more than 15 days late: 2% of 12305.
            Dim due = Click(f.ToolStripPrint)
            ' Paymoneys is 2 × 12305 = 24610. Servicemoney is SV-001's 1 × 100, and Depositmoney
            ' is the 1000 deposit.
            Assert.Equal({"HP-001|2|24610|246.1|100|1000"}, Rows(due, "View_arcard", "Contractnos", "Itemremain", "Paymoneys", "Adjmoney", "Servicemoney", "Depositmoney"))
            Assert.NotNull(Click(f.ToolStripDesign))
            ' The collector mode takes its code from the person seek screen, here 001, which
            ' HP-001 names as its collector.
            f.RadioButton2.PerformClick()
            Pick(ui, "Frm_seekpersoncode")
            f.BtnSeek.PerformClick()
            Range(f, #1/1/2027#, #1/31/2027#)
            Dim byCollector = Click(f.ToolStripPrint)
            ' January holds only instalment 2, so Itemremain is 1.
            Assert.Equal({"HP-001|1"}, Rows(byCollector, "View_arcard", "Contractnos", "Itemremain"))
            Assert.EndsWith("รหัสพนักงาน : 001 ชื่อ : Admin", CStr(byCollector("ShowCondition")))
            f.RadioButton4.PerformClick()
            ' No unpaid instalment falls due on 31 Dec 2026 alone: the first was paid and the
            ' second is due 5 Jan.
            Range(f, #12/31/2026#, #12/31/2026#)
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Buyers by code range, then by birth month.
    ''' </summary>
    <Fact>
    Public Sub BuyersByCodeRangeAndBirthMonth()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_reparhistory)(Main.ToolsBtnRepArcardhistory)
            ' Index 1 takes the second grid row, 1002, as the end code, and the begin code 1001 is
            ' typed in.
            Pick(ui, "Frm_seekarhistory", 1)
            f.BtnSeekEnd.PerformClick()
            f.TxtCodebegin.Text = "1001"
            Assert.Equal({"1001", "1002"}, Rows(Click(f.ToolStripPrint), "Arhistory", "IDCard"))
            f.RadioButton4.PerformClick()
            ' 1002 was born in August and 1001 in March; index 7 keeps only 1002.
            f.ComboBirthday.SelectedIndex = 7
            Assert.Equal({"1002"}, Rows(Click(f.ToolStripPrint), "Arhistory", "IDCard"))
            Assert.NotNull(Click(f.ToolStripDesign))
        End Using
    End Sub

    ''' <summary>
    ''' Receipts by day, contract, pay type and cancelled state. The two prints that find nothing
    ''' account for the two messages at the end.
    ''' </summary>
    <Fact>
    Public Sub ReceiptsByDayContractPayTypeAndCancelled()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_repbill)(Main.ToolsBtnRepBill)
            ' RF-002 is also dated in December but is the cancelled receipt, so the by-day report
            ' lists only RF-001.
            Range(f, #12/1/2026#, #12/31/2026#)
            Dim byDay = Click(f.ToolStripPrint)
            Assert.EndsWith("Rep_billbyday.mrt", byDay.ReportFile)
            Assert.Equal({"RF-001|12305"}, Rows(byDay, "Billhead", "RefNo", "Totalall"))
            f.RadioButton2.PerformClick()
            Pick(ui, "Frm_seekarcard")
            f.BtnSeek1.PerformClick()
            ' The contract comes from the seek screen. The condition line ends with the contract
            ' number and the buyer's title and name.
            Dim byContract = Click(f.ToolStripPrint)
            Assert.Equal({"RF-001"}, Rows(byContract, "Billhead", "RefNo"))
            Assert.EndsWith("เลขสัญญา : HP-001  : นาย สมชาย ใจดี", CStr(byContract("ShowCondition")))
            f.RadioButton3.PerformClick()
            ' Pay type index 1 matches no receipt; this is the first no-data message.
            f.ComboPaytype.SelectedIndex = 1
            Assert.Null(Click(f.ToolStripPrint))
            f.ComboPaytype.SelectedIndex = 0
            ' Index 0 matches RF-001's pay type 01. Its loan part is the 10000 of the 12305
            ' instalment.
            Assert.Equal({"RF-001|01|10000"}, Rows(Click(f.ToolStripPrint), "View_bill", "RefNo", "Paytype", "Loan_paymoney"))
            ' This mode lists only the cancelled RF-002.
            f.RadioButton4.PerformClick()
            Assert.Equal({"RF-002"}, Rows(Click(f.ToolStripPrint), "Billhead", "RefNo"))
            ' The designer's Billhead table holds both receipts, cancelled or not.
            Assert.Equal(2, Click(f.ToolStripDesign).Tables("Billhead").Rows.Count)
            ' Still in the cancelled mode, January has no receipt; this is the second no-data
            ' message.
            Range(f, #1/1/2027#, #1/31/2027#)
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData, NoData}, ui.Messages.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Tax invoices by day and by pay type.
    ''' </summary>
    <Fact>
    Public Sub TaxInvoicesByDayAndByPayType()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_repbilltax)(Main.ToolsBtnRepBilltax)
            Range(f, #12/1/2026#, #12/31/2026#)
            ' Totaltax 805 is the VAT part of the 12305 instalment.
            Assert.Equal({"IV-001|805"}, Rows(Click(f.ToolStripPrint), "Billtaxhead", "Docno", "Totaltax"))
            f.RadioButton4.PerformClick()
            Assert.Equal({"IV-001|01"}, Rows(Click(f.ToolStripPrint), "View_billtax", "Docno", "Paytype"))
            Assert.NotNull(Click(f.ToolStripDesign))
            ' This mode finds no invoice in December, so one no-data message follows.
            f.RadioButton8.PerformClick()
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Deposits, service charges and appointments dated in December, each with its designer.
    ''' </summary>
    <Fact>
    Public Sub DepositsServiceChargesAndAppointmentsByDay()
        Seed()
        Using ui As New UiDriver
            Dim d = Open(Of Frm_repdeposit)(Main.ToolsBtnRepDeposit)
            Range(d, #12/1/2026#, #12/31/2026#)
            ' The one deposit row of HP-001 gives 1000.
            Assert.Equal({"HP-001|1000"}, Rows(Click(d.ToolStripPrint), "View_deposit", "Contractno", "Deposit"))
            Assert.NotNull(Click(d.ToolStripDesign))
            Dim s = Open(Of Frm_repservice)(Main.ToolsBtnRepService)
            Range(s, #12/1/2026#, #12/31/2026#)
            ' Total is the quantity 1 times the charge 100.
            Assert.Equal({"SV-001|S1|100"}, Rows(Click(s.ToolStripPrint), "View_service", "Docno", "Servicecode", "Total"))
            s.RadioButton3.PerformClick()
            ' SV-001's status is N; index 1 of the status combo still lists it.
            s.ComboStatus.SelectedIndex = 1
            Assert.Equal({"SV-001"}, Rows(Click(s.ToolStripPrint), "View_service", "Docno"))
            Assert.NotNull(Click(s.ToolStripDesign))
            Dim a = Open(Of Frm_repappoint)(Main.ToolsBtnRepAppoint)
            Range(a, #12/1/2026#, #12/31/2026#)
            Assert.Equal({"AP-001|A1"}, Rows(Click(a.ToolStripPrint), "Appoint", "Docno", "Appointcode"))
            Assert.NotNull(Click(a.ToolStripDesign))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Analysis by year of contract, by number of instalments owed, and by receipts.
    ''' </summary>
    <Fact>
    Public Sub AnalysisByYearAndByReceipts()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_reparcardanalysis)(Main.ToolsBtnRepAnalysis)
            f.TxtYear.Text = "2026"
            ' The year mode gives one row per month of 2026, twelve in all, so December is index
            ' 11. HP-001's loan of 300000 lands there.
            Dim year = Rows(Click(f.ToolStripPrint), "Arcardhead", "Months", "Loans")
            Assert.Equal(12, year.Length)
            Assert.Equal("ธันวาคม|300000", year(11))
            f.RadioButton2.PerformClick()
            ' On 1 Mar 2027, instalments 2 and 3 (due 5 Jan and 5 Feb) are unpaid. HP-001
            ' therefore counts as one person in the row at index 2, labelled as two instalments
            ' owed.
            f.Txtdaybegin.DateTime = #3/1/2027#
            Assert.Equal("ค้างชำระ 2 งวด|1", Rows(Click(f.ToolStripPrint), "View_arcard", "Items", "Totalperson")(2))
            f.RadioButton5.PerformClick()
            ' Arnames joins the contract number with the buyer's title and name. Loanpay 10000
            ' matches the loan part of RF-001.
            Assert.Equal({"HP-001: นาย สมชาย ใจดี|10000|500"}, Rows(Click(f.ToolStripPrint), "View_arcard", "Arnames", "Loanpay", "Overpay"))
            Assert.NotNull(Click(f.ToolStripDesign))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Loan cards by contract date and by payments in a range.
    ''' </summary>
    <Fact>
    Public Sub LoanCardsByDayAndByPayments()
        Seed()
        Using ui As New UiDriver
            Dim f = Open(Of Frm_reploancard)(Main.ToolsBtnRepLoanCard)
            Range(f, #12/1/2026#, #12/31/2026#)
            ' Loanmoney is the 50000 lent on LN-001.
            Assert.Equal({"LN-001|50000"}, Rows(Click(f.ToolStripPrint), "Loancardhead", "Contractno", "Loanmoney"))
            f.RadioButton4.PerformClick()
            ' The December payment of 5000 leaves 45000.
            Assert.Equal({"LN-001|5000|45000"}, Rows(Click(f.ToolStripPrint), "View_loancard", "Contractnos", "Loan_pays", "Totalremains"))
            Assert.NotNull(Click(f.ToolStripDesign))
            ' Neither LN-001's date nor its only payment falls in January, so one no-data message
            ' follows.
            Range(f, #1/1/2027#, #1/31/2027#)
            Assert.Null(Click(f.ToolStripPrint))
            Assert.Equal({NoData}, ui.Messages.ToArray())
            ' A payment in the range counts though a later one falls outside it.
            Exec("INSERT INTO Loancarddetail VALUES ('LN-001',2,'2027-01-03 00:00:00','RF-004',31,45000,900,5000,900,40000,0,40000)")
            ' The December row still shows the December figures, not the 40000 left after the
            ' January payment.
            Range(f, #12/1/2026#, #12/31/2026#)
            Assert.Equal({"LN-001|5000|45000"}, Rows(Click(f.ToolStripPrint), "View_loancard", "Contractnos", "Loan_pays", "Totalremains"))
        End Using
    End Sub

    ''' <summary>
    ''' A hire-purchase contract and a warning letter printed for a card chosen on the seek screen.
    ''' </summary>
    <Fact>
    Public Sub ContractAndWarningLetterForAChosenCard()
        Seed()
        Using ui As New UiDriver
            Dim c = Open(Of Frm_printcontract)(Main.ToolsBtnPrintcontract)
            Pick(ui, "Frm_seekarcard")
            c.BtnSeekCon.PerformClick()
            Dim contract = Click(c.ToolStripPrint1)
            Assert.EndsWith("Rep_contract1.mrt", contract.ReportFile)
            ' mdes2 is built from M1's engine number, plate and province. Thaibaht1 is the card
            ' total of 369150 (345000 + 24150) written out in Thai words.
            Assert.Equal({"HP-001", "สมชาย ใจดี", "สมศรี ค้ำดี", "หมายเลขเครื่องยนต์ M1  หมายเลขทะเบียนรถ กข 1  จังหวัด กรุงเทพ", "สามแสนหกหมื่นเก้าพันหนึ่งร้อยห้าสิบบาทถ้วน"},
                         {"mContractno", "mArname", "mArname2", "mdes2", "Thaibaht1"}.Select(Function(v) CStr(contract(v))).ToArray())
            ' The third print button uses its own layout.
            Assert.EndsWith("Rep_contract3.mrt", Click(c.ToolStripPrint3).ReportFile)
            ' Each of the two prints adds one Programlog row holding the screen name, the contract
            ' number and P.
            Assert.Equal({"Frm_printcontract|HP-001|P", "Frm_printcontract|HP-001|P"}, Query("Select Systemevent, Refdoc, Eventdata From Programlog").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
            ' The design button opens a layout chooser, so its answer is registered first: the
            ' second option opens Rep_contract2 in the designer and closes the chooser.
            ui.OnForm("Frm_printdesigncontract", Sub(d)
                                                     CType(d, Frm_printdesigncontract).RadioButton2.Checked = True
                                                     CType(d, Frm_printdesigncontract).BtnDesign.PerformClick()
                                                     d.Close()
                                                 End Sub)
            c.ToolStripDesign.PerformClick()
            ' The designer is opened from the chooser rather than through Click, so the last
            ' report is read directly.
            Assert.Equal("Designer - Rep_contract2.mrt", StiReport.LastReport.Window.Text)
            Dim w = Open(Of Frm_printwaring)(Main.ToolsBtnPrintwaring)
            Pick(ui, "Frm_seekarcard")
            w.BtnSeek.PerformClick()
            ' On 1 Mar 2027 the two unpaid instalments sum to 2 × 12305 = 24610. The letter shows
            ' this with two decimals and a thousands separator, and in Thai words.
            w.TxtToday.DateTime = #3/1/2027#
            w.BtnCalmoney.PerformClick()
            Dim letter = Click(w.ToolStripPrint)
            Assert.EndsWith("Rep_warning.mrt", letter.ReportFile)
            ' mDes is the type name of HP-001's car.
            Assert.Equal({"HP-001", "รถเก๋ง", "2.00", "24,610.00", "สองหมื่นสี่พันหกร้อยสิบบาทถ้วน"},
                         {"mContractno", "mDes", "mPaymentend", "mTatalend", "Thaibaht1"}.Select(Function(v) CStr(letter(v))).ToArray())
            Assert.NotNull(Click(w.ToolStripDesign))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Contract numbers typed in fill the goods description from the card's goods type and code.
    ''' </summary>
    <Fact>
    Public Sub AContractTypedInDescribesGoodsOfEachKind()
        Seed()
        ' Two more cards as Frm_arcard saves them, one on electronics and one on land.
        For Each card As String() In {({"HP-101", "1", "E1"}), ({"HP-103", "3", "P1"})}
            ' Copies HP-001's head row under a new number, changing only the goods type and goods
            ' code columns. HP-001 itself has type 2 with M1; the copies take type 1 with E1 and
            ' type 3 with P1.
            Exec("INSERT INTO Arcardhead SELECT '" & card(0) & "',Days,IDCard,Artitle,Arname,Artype,Cardstatus,'" & card(1) & "','" & card(2) & "'," &
                 "Quan,Amount,Price,Down,Loan,Interestrate,Interesttype,Paymenttype,Payment,Interestcalc,Interesting,Total,Taxtype,Taxrate,Vat,Totalall," &
                 "Loan_pay,Interres_pay,Vat_pay,Pay,Payround,Payday,Paytype,Paytypedes,Personcode,Personname,Zonecode,Zonedes,Salecode,Saledes,Comments," &
                 "Finetype,Firstpayday FROM Arcardhead WHERE Contractno = 'HP-001'")
        Next
        Using ui As New UiDriver
            Dim c = Open(Of Frm_printcontract)(Main.ToolsBtnPrintcontract)
            Dim described = {"HP-101", "HP-103"}.Select(Function(no)
                                                             c.TxtContractno.Text = no
                                                             ' The test sets the text and then moves focus off
                                                             ' the contract box, and counts on that to make the
                                                             ' screen fill Txtdes1 and Txtdes2.
                                                             c.TxtContractno.Focus() : c.TxtArname.Focus()
                                                             Return c.Txtdes1.Text & "/" & c.Txtdes2.Text
                                                         End Function).ToArray()
            ' For electronics, the first box joins kind, brand, model, colour and serial, and the
            ' second holds the size. For land, the first joins kind and deed, and the second the
            ' next two detail fields.
            Assert.Equal({"ทีวี ยี่ห้อ โซนี่  รุ่น X1  สี ดำ  หมายเลขเครื่อง E1/32 นิ้ว", "ที่ดิน  โฉนด 1/d2  d3"}, described)
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' A user without the print right on a screen can neither print from the button nor with F5,
    ''' but can still design.
    ''' </summary>
    <Fact>
    Public Sub WithoutPrintRightsNeitherButtonNorF5Prints()
        Seed()
        ' Gives user 001 flags on Frm_repbill that, as the asserts show, leave printing off and
        ' design on.
        Exec("INSERT INTO Permission VALUES ('001','Frm_repbill','รายงานใบเสร็จรับเงิน',1,0,0,0,0,1)")
        Using ui As New UiDriver
            Dim f = Open(Of Frm_repbill)(Main.ToolsBtnRepBill)
            Range(f, #12/1/2026#, #12/31/2026#)
            Assert.False(f.ToolStripPrint.Enabled)
            ' Cleared so that any report seen after F5 can only come from the key press.
            StiReport.LastReport = Nothing
            ' OnKeyDown is protected on Control, so it is reached by reflection to deliver F5 as
            ' the form's print key.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F5)})
            Assert.Null(StiReport.LastReport)
            Assert.True(f.ToolStripDesign.Enabled)
        End Using
    End Sub

    ' Opens a screen from its main-window item.
    Private Shared Function Open(Of T As Form)(ByVal item As Object) As T
        ' item is typed Object, so PerformClick is bound at run time. The new screen is then
        ' looked up by its type name.
        item.PerformClick()
        Return CType(Opened(GetType(T).Name), T)
    End Function

    ' Clicks a tool-strip button and gives the report it showed (Nothing when none), closing its window.
    Private Shared Function Click(ByVal button As ToolStripButton) As StiReport
        ' Cleared first, so a click that shows no report returns Nothing rather than an earlier
        ' report.
        StiReport.LastReport = Nothing
        button.PerformClick()
        Dim rep As StiReport = StiReport.LastReport
        ' A report that was never shown in a window counts as none.
        If rep Is Nothing OrElse rep.Window Is Nothing Then Return Nothing
        ' Closing the window keeps the next click's report from opening over this one.
        rep.Window.Close()
        Return rep
    End Function

    ' The rows of the report's table as text, one "a|b" line a row for the given columns (dates as yyyy-MM-dd).
    Private Shared Function Rows(ByVal rep As StiReport, ByVal table As String, ByVal ParamArray cols() As String) As String()
        ' Rows keep the table's order, and the columns keep the order given. Dates become
        ' yyyy-MM-dd, and a DBNull value becomes an empty string through Convert.ToString.
        Return rep.Tables(table).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", cols.Select(Function(c) If(TypeOf r(c) Is Date, Format(r(c), "yyyy-MM-dd"), Convert.ToString(r(c)))))).ToArray()
    End Function

    ' Answers a seek screen: search with its defaults, then double-click the row at index.
    Private Shared Sub Pick(ByVal ui As UiDriver, ByVal seek As String, Optional ByVal index As Integer = 0)
        ' Registers the answer before the seek screen opens. BtnSeek and GridControl are the first
        ' controls of those names found anywhere in the form. Double-clicking the focused row
        ' makes the choice, so index 0 takes the first row found.
        ui.OnForm(seek, Sub(f)
                            CType(f.Controls.Find("BtnSeek", True)(0), Button).PerformClick()
                            Dim view = CType(CType(f.Controls.Find("GridControl", True)(0), GridControl).MainView, Views.Grid.GridView)
                            view.FocusedRowHandle = index
                            view.PerformDoubleClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Both date edits are found by name anywhere in the form. A screen without either name makes
    ''' the (0) index throw.
    ''' </summary>
    Private Shared Sub Range(ByVal f As Form, ByVal first As Date, ByVal last As Date)
        CType(f.Controls.Find("Txtdaybegin", True)(0), DevExpress.XtraEditors.DateEdit).DateTime = first
        CType(f.Controls.Find("Txtdayend", True)(0), DevExpress.XtraEditors.DateEdit).DateTime = last
    End Sub
End Class
