Imports System.Reflection
Imports NorsaTor

' The four stock screens (cars, electronics, other goods, property) and their seek screens,
' opened from the main window as a user does.
Public Class StockTests
    ' Writes rows the code tables hold before a job.
    Private Sub Exec(ByVal ParamArray sqls() As String)
        Using c As New OleDb.OleDbConnection(myStrConn)
            c.Open()
            For Each s As String In sqls
                Call New OleDb.OleDbCommand(s, c).ExecuteNonQuery()
            Next
        End Using
    End Sub

    ' Answers the seek screen name with the first row found for seek (double-click picks it).
    Private Sub Pick(ByVal ui As UiDriver, ByVal name As String, Optional ByVal seek As String = "")
        ' The action is registered before the caller clicks the seek button on the same line,
        ' because that click shows the seek screen as a dialog and does not return until the
        ' screen closes. The driver's timer then finds the screen by its Name and runs this action
        ' from the screen's message queue, which fills the search box, runs the search and
        ' double-clicks the first grid row.
        ui.OnForm(name, Sub(f)
                            ' Find searches child controls too. It throws if the screen has no
                            ' TxtSeek, because index 0 of an empty result is read. An empty seek
                            ' string is used as the default, and with one row per code table the
                            ' first grid row is that row.
                            f.Controls.Find("TxtSeek", True)(0).Text = seek
                            CType(f.Controls.Find("BtnSeek", True)(0), Button).PerformClick()
                            ' Member returns Object, so PerformDoubleClick is late-bound and
                            ' resolved at run time on whatever grid type the screen holds.
                            Member(f, "GridView").PerformDoubleClick()
                        End Sub)
    End Sub

    ' A window's control by name (the controls are Friend).
    Private Function Member(ByVal window As Form, ByVal name As String) As Object
        ' The controls are read as non-public instance properties through reflection. If the name
        ' matches none, GetProperty gives Nothing and GetValue then throws, so a misspelt control
        ' name fails the test with a NullReferenceException.
        Return window.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)
    End Function

    ' Moves the focus from one box to the next, as Tab does (the first box's Leave runs).
    Private Sub Tab(ByVal from As Control, ByVal [to] As Control)
        ' Focus is given to the first box and then moved on, so the first box's Leave handler runs
        ' just as it would when the user presses Tab. This only works because Main shows the main
        ' window and its screens, since hidden controls cannot take focus.
        from.Focus()
        [to].Focus()
    End Sub

    ''' <summary>
    ''' Exactly one row goes into each code table the screens look up. Every Pick with an empty seek
    ''' string therefore lands on that row, and the asserted text (brand, part, location, accessory,
    ''' owner, zone) is the text inserted here. Inside this class, Exec means the private
    ''' string-only overload, which runs each statement unparameterised on one connection.
    ''' </summary>
    Private Sub CodeTables()
        Exec("Insert Into Car_brand Values ('B1','TOYOTA')", "Insert Into Car_part Values ('P1','เก๋ง')",
             "Insert Into Locationcode Values ('L1','สาขาหนึ่ง')", "Insert Into Accessorycode Values ('A1','ยางอะไหล่','1')",
             "Insert Into Arhistory (IDCard,Artitle,Arname,Araddr1,Araddr2,Artel) Values ('3100','นาย','สมชาย','1 ถนนหนึ่ง','กรุงเทพ','02')",
             "Insert Into Electronic_brand Values ('E1','SONY')", "Insert Into Electronic_part Values ('T1','ทีวี')",
             "Insert Into Other_brand Values ('O1','ยามาฮ่า')", "Insert Into Other_part Values ('Q1','เครื่องดนตรี')",
             "Insert Into Property_part Values ('D1','ที่ดิน')", "Insert Into Landzone Values ('Z1','เขตหนึ่ง')")
    End Sub

    Private Function OpenCar() As Frm_car
        ' The menu item's click handler opens the screen. Opened then finds it by Name among the
        ' application's open forms and the main window's MDI children, and CType fails if the
        ' screen did not open.
        Main.mnuCar.PerformClick()
        Return CType(Opened("Frm_car"), Frm_car)
    End Function

    ''' <summary>
    ''' Every seek button is preceded by a Pick on its screen name. Without the Pick the dialog
    ''' would stay open and the test would hang.
    ''' </summary>
    Private Sub AddCar(ByVal ui As UiDriver, ByVal f As Frm_car, ByVal no As String, ByVal cost As Decimal)
        f.TxtCar_machineno.Text = no
        Pick(ui, "Frm_seekcarpart") : f.BtnSeekCar_code.PerformClick()
        Pick(ui, "Frm_seekcarbrand") : f.BtnSeekCar_brandcode.PerformClick()
        Pick(ui, "Frm_seeklocationcode") : f.BtnSeekCar_locationcode.PerformClick()
        ' The fourth tab is selected while the owner is picked, and the first tab is restored
        ' before the costs are typed.
        f.TabControl1.SelectedTab = f.TabPage4
        Pick(ui, "Frm_seekarhistory") : f.BtnSeekPersonocc.PerformClick()
        f.TabControl1.SelectedTab = f.TabPage1
        f.TxtCar_cost.Value = cost
        f.TxtFree_cost.Value = 5000
        f.TxtOther_cost.Value = 2000
        ' Leaving the cost box runs its Leave handler before the save. The saved Totalcost
        ' asserted later is car cost plus these two sums, for example 300000 + 5000 + 2000 =
        ' 307000.
        Tab(f.TxtOther_cost, f.TxtCar_model)
        ' The first grid row is focused, so the accessory picked next is written into row 0 of the
        ' accessories grid.
        f.GridViewCaraccs.FocusedRowHandle = 0
        Pick(ui, "Frm_seekaccessorycode") : f.RepositoryItemAccscode.PerformClick()
        ' The same screen is reused for the next car, so each added car rests on the screen being
        ' ready for new input after a save.
        f.ToolStripSave.PerformClick()
    End Sub

    <Fact>
    Public Sub CarsAreAddedWithPickedCodesCostsAndAccessories()
        ' Every test starts from a new database file and resets the module state. Rows left by an
        ' earlier test can therefore not change counts or first-row picks.
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            AddCar(ui, f, "M1", 300000)
            AddCar(ui, f, "M2", 400000)
            ' Ordering by machine number puts M1 in row 0 and M2 in row 1.
            Dim cars As DataTable = Query("Select Car_part,Car_brand,Car_locationdes,Totalcost From Car Order By Car_machineno")
            ' CStr of each field lets text and the numeric total be compared in one array. The
            ' "307000" entry is 300000 plus the 5000 and 2000 that AddCar sets.
            Assert.Equal({"เก๋ง", "TOYOTA", "สาขาหนึ่ง", "307000"}, cars.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Assert.Equal(407000D, cars.Rows(1)("Totalcost"))
            Assert.Equal("ยางอะไหล่", Query("Select Accsdes From Caraccs Where Car_machineno='M2'").Rows(0)(0))
            Assert.Equal("สมชาย", Query("Select Personoccname From CarOwn Where Car_machineno='M1'").Rows(0)(0))
            ' None of the message boxes the driver closed during both saves may begin with this
            ' prefix.
            Assert.Empty(ui.Messages.Where(Function(m) m.StartsWith("ไม่สามารถ")))
        End Using
    End Sub

    <Fact>
    Public Sub ACarFoundThroughItsSeekScreenIsEdited()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            AddCar(ui, f, "M1", 300000)
            AddCar(ui, f, "M2", 400000)
            ' The seek string "M2" narrows the seek grid, so the double-click picks the second
            ' car. The screen must then show that car's brand and its saved accessory row.
            Pick(ui, "Frm_seekcar", "M2") : f.BtnSeekCar.PerformClick()
            Assert.Equal("TOYOTA", f.TxtCar_brand.Text)
            Assert.Equal("ยางอะไหล่", f.GridViewCaraccs.GetRowCellValue(0, "Accsdes"))
            f.TxtCar_model.Focus()
            f.TxtCar_model.Text = "VIOS"
            f.TxtCar_cost.Value = 350000
            ' The new cost only counts after the cost box's Leave runs: 350000 + 5000 + 2000 gives
            ' the 357000 asserted below.
            Tab(f.TxtCar_cost, f.TxtCar_model)
            f.ToolStripSave.PerformClick()
            Dim car As DataRow = Query("Select * From Car Where Car_machineno='M2'").Rows(0)
            Assert.Equal({"VIOS", "357000"}, {CStr(car("Car_model")), CStr(car("Totalcost"))})
            ' Saving the edited car must leave one accessory row for M2, not add a second copy
            ' beside the one saved at first.
            Assert.Equal(1, Query("Select * From Caraccs Where Car_machineno='M2'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ACarFoundByItsMachineNumberOnLeaveIsDeleted()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            AddCar(ui, f, "M1", 300000)
            AddCar(ui, f, "M2", 400000)
            ' Typing a machine number and leaving the box is the other way to load a car. The
            ' location description shown proves the saved record was read back.
            f.TxtCar_machineno.Text = "M1"
            Tab(f.TxtCar_machineno, f.TxtCar_model)
            Assert.Equal("สาขาหนึ่ง", f.TxtCar_locationdes.Text)
            f.ToolStripDel.PerformClick()
            ' Only M1's row is removed, and the accessory check below shows its Caraccs rows go
            ' with it.
            Assert.Equal({"M2"}, Query("Select Car_machineno From Car").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
            Assert.Empty(Query("Select * From Caraccs Where Car_machineno='M1'").Rows)
        End Using
    End Sub

    <Fact>
    Public Sub ACarAndItsAccessoriesArePrinted()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            AddCar(ui, f, "M1", 300000)
            f.TxtCar_machineno.Text = "M1"
            Tab(f.TxtCar_machineno, f.TxtCar_model)
            f.ToolStripPrint.PerformClick()
            ' The report object that the print click last built is read, to check which template
            ' file was loaded and what data it was given.
            Dim report = Stimulsoft.Report.StiReport.LastReport
            Assert.EndsWith("Rep_car.mrt", report.ReportFile)
            Assert.Equal("M1", report.Tables("Car").Rows(0)("Car_machineno"))
            ' With the accessories tab selected, the same print button builds a different report
            ' carrying the accessory rows and the brand as a variable.
            f.TabControl1.SelectedTab = f.TabPage3 ' the accessories tab prints its own report
            f.ToolStripPrint.PerformClick()
            report = Stimulsoft.Report.StiReport.LastReport
            Assert.Equal({"ยางอะไหล่", "TOYOTA"}, {report.Tables("Caraccs").Rows(0)("Accsdes"), report.Variables("ShowCar_brand")})
        End Using
    End Sub

    Private Function OpenElectronic() As Frm_electronic
        Main.mnuElectronic.PerformClick()
        Return CType(Opened("Frm_electronic"), Frm_electronic)
    End Function

    Private Sub AddElectronic(ByVal ui As UiDriver, ByVal f As Frm_electronic, ByVal sn As String, ByVal cost As Decimal)
        f.TxtElectronic_SN.Text = sn
        Pick(ui, "Frm_seekelectronicpart") : f.BtnSeekElectronic_code.PerformClick()
        Pick(ui, "Frm_seekelectronicbrand") : f.BtnSeekElectronic_brandcode.PerformClick()
        Pick(ui, "Frm_seeklocationcode") : f.BtnSeekElectronic_locationcode.PerformClick()
        f.TxtElectronic_cost.Value = cost
        ' Each sale price is set 1000 above cost: S1 is saved at 10000 and S2 at 13000, which are
        ' the values asserted.
        f.TxtElectronic_price.Value = cost + 1000
        f.ToolStripSave.PerformClick()
    End Sub

    <Fact>
    Public Sub ElectronicsAreAddedWithPickedCodes()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_electronic = OpenElectronic()
            AddElectronic(ui, f, "S1", 9000)
            AddElectronic(ui, f, "S2", 12000)
            Dim rows As DataTable = Query("Select Electronic_part,Electronic_brand,Electronic_locationdes,Electronic_price From Electronic Order By Electronic_SN")
            Assert.Equal({"ทีวี", "SONY", "สาขาหนึ่ง", "10000"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Assert.Equal(13000D, rows.Rows(1)("Electronic_price"))
        End Using
    End Sub

    <Fact>
    Public Sub AnElectronicFoundThroughItsSeekScreenIsEdited()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_electronic = OpenElectronic()
            AddElectronic(ui, f, "S1", 9000)
            AddElectronic(ui, f, "S2", 12000)
            ' The seek string "S2" makes the second electronic item the first row the seek screen
            ' finds.
            Pick(ui, "Frm_seekelectronic", "S2") : f.BtnSeekElectronic.PerformClick()
            Assert.Equal("SONY", f.TxtElectronic_brand.Text)
            ' The edited box is focused before its text changes, as when a user types into it.
            f.TxtElectronic_model.Focus()
            f.TxtElectronic_model.Text = "BRAVIA"
            f.ToolStripSave.PerformClick()
            Assert.Equal("BRAVIA", Query("Select Electronic_model From Electronic Where Electronic_SN='S2'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub AnElectronicFoundByItsSerialOnLeaveIsPrintedThenDeleted()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_electronic = OpenElectronic()
            AddElectronic(ui, f, "S1", 9000)
            AddElectronic(ui, f, "S2", 12000)
            f.TxtElectronic_SN.Text = "S1"
            ' Leaving the serial box loads the S1 record, which the part text checks before it is
            ' printed and deleted.
            Tab(f.TxtElectronic_SN, f.TxtElectronic_model)
            Assert.Equal("ทีวี", f.TxtElectronic_part.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_Electronic.mrt", Stimulsoft.Report.StiReport.LastReport.ReportFile)
            Assert.Equal("S1", Stimulsoft.Report.StiReport.LastReport.Tables("Electronic").Rows(0)("Electronic_SN"))
            f.ToolStripDel.PerformClick()
            Assert.Equal({"S2"}, Query("Select Electronic_SN From Electronic").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        End Using
    End Sub

    Private Function OpenOther() As Frm_other
        Main.mnuOther.PerformClick()
        Return CType(Opened("Frm_other"), Frm_other)
    End Function

    Private Sub AddOther(ByVal ui As UiDriver, ByVal f As Frm_other, ByVal id As String, ByVal cost As Decimal)
        f.TxtOtherID.Text = id
        Pick(ui, "Frm_seekotherpart") : f.BtnSeekOther_code.PerformClick()
        Pick(ui, "Frm_seekotherbrand") : f.BtnSeekOther_brandcode.PerformClick()
        Pick(ui, "Frm_seeklocationcode") : f.BtnSeekOther_locationcode.PerformClick()
        f.TxtOther_cost.Value = cost
        ' The price is cost plus 1000, so X1 is stored at 10000 and X2 at 13000.
        f.TxtOther_price.Value = cost + 1000
        f.ToolStripSave.PerformClick()
    End Sub

    <Fact>
    Public Sub OtherGoodsAreAddedWithPickedCodes()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_other = OpenOther()
            AddOther(ui, f, "X1", 9000)
            AddOther(ui, f, "X2", 12000)
            Dim rows As DataTable = Query("Select Other_part,Other_brand,Other_locationdes,Other_price From Other Order By OtherID")
            ' The part, brand and location texts are the single code-table rows inserted by
            ' CodeTables.
            Assert.Equal({"เครื่องดนตรี", "ยามาฮ่า", "สาขาหนึ่ง", "10000"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Assert.Equal(13000D, rows.Rows(1)("Other_price"))
        End Using
    End Sub

    <Fact>
    Public Sub OtherGoodsFoundThroughTheSeekScreenAreEdited()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_other = OpenOther()
            AddOther(ui, f, "X1", 9000)
            AddOther(ui, f, "X2", 12000)
            ' The seek string "X2" picks the second item, and the brand shown confirms it loaded.
            Pick(ui, "Frm_seekother", "X2") : f.BtnSeekOtherID.PerformClick()
            Assert.Equal("ยามาฮ่า", f.TxtOther_brand.Text)
            f.TxtOtherdes1.Focus()
            f.TxtOtherdes1.Text = "กีตาร์"
            f.ToolStripSave.PerformClick()
            Assert.Equal("กีตาร์", Query("Select Otherdes1 From Other Where OtherID='X2'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub OtherGoodsFoundByTheirIdOnLeaveArePrintedThenDeleted()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_other = OpenOther()
            AddOther(ui, f, "X1", 9000)
            AddOther(ui, f, "X2", 12000)
            f.TxtOtherID.Text = "X1"
            ' Focus moves to the description box so the ID box's Leave handler loads the X1
            ' record.
            Tab(f.TxtOtherID, f.TxtOtherdes1)
            Assert.Equal("เครื่องดนตรี", f.TxtOther_part.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_Other.mrt", Stimulsoft.Report.StiReport.LastReport.ReportFile)
            Assert.Equal("X1", Stimulsoft.Report.StiReport.LastReport.Tables("Other").Rows(0)("OtherID"))
            f.ToolStripDel.PerformClick()
            Assert.Equal({"X2"}, Query("Select OtherID From Other").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        End Using
    End Sub

    Private Function OpenProperty() As Frm_property
        Main.mnuProperty.PerformClick()
        Return CType(Opened("Frm_property"), Frm_property)
    End Function

    Private Sub AddProperty(ByVal ui As UiDriver, ByVal f As Frm_property, ByVal id As String, ByVal cost As Decimal)
        f.TxtPropertyID.Text = id
        Pick(ui, "Frm_seekpropertypart") : f.BtnSeekProperty_code.PerformClick()
        ' A property is given a land zone and an owner from the personal history table, instead of
        ' a brand and a location.
        Pick(ui, "Frm_seeklandzone") : f.BtnSeekLandzone.PerformClick()
        Pick(ui, "Frm_seekarhistory") : f.BtnSeekOwncode.PerformClick()
        f.TxtProperty_cost.Value = cost
        f.TxtProperty_price.Value = cost + 1000
        f.ToolStripSave.PerformClick()
    End Sub

    <Fact>
    Public Sub PropertiesAreAddedWithPickedCodes()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_property = OpenProperty()
            AddProperty(ui, f, "D-1", 900000)
            AddProperty(ui, f, "D-2", 1200000)
            ' Owner name and phone come from the one history row that CodeTables inserts. The
            ' price is 900000 + 1000 = 901000.
            Dim rows As DataTable = Query("Select Property_part,Landdes,Ownname,Owntel,Property_price From Property Order By PropertyID")
            Assert.Equal({"ที่ดิน", "เขตหนึ่ง", "สมชาย", "02", "901000"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
            Assert.Equal(1201000D, rows.Rows(1)("Property_price"))
        End Using
    End Sub

    <Fact>
    Public Sub APropertyFoundThroughItsSeekScreenIsEdited()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_property = OpenProperty()
            AddProperty(ui, f, "D-1", 900000)
            AddProperty(ui, f, "D-2", 1200000)
            ' The seek string "D-2" picks the second property; the zone text confirms it loaded.
            Pick(ui, "Frm_seekproperty", "D-2") : f.BtnSeekProperty.PerformClick()
            Assert.Equal("เขตหนึ่ง", f.TxtLanddes.Text)
            f.TxtLanddes1.Focus()
            f.TxtLanddes1.Text = "โฉนด 123"
            f.ToolStripSave.PerformClick()
            Assert.Equal("โฉนด 123", Query("Select Landdes1 From Property Where PropertyID='D-2'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub APropertyFoundByItsIdOnLeaveIsPrintedThenDeleted()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_property = OpenProperty()
            AddProperty(ui, f, "D-1", 900000)
            AddProperty(ui, f, "D-2", 1200000)
            f.TxtPropertyID.Text = "D-1"
            ' Leaving the ID box loads D-1 before it is printed and deleted.
            Tab(f.TxtPropertyID, f.TxtLanddes1)
            Assert.Equal("ที่ดิน", f.TxtProperty_part.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_Property.mrt", Stimulsoft.Report.StiReport.LastReport.ReportFile)
            Assert.Equal("D-1", Stimulsoft.Report.StiReport.LastReport.Tables("Property").Rows(0)("PropertyID"))
            f.ToolStripDel.PerformClick()
            Assert.Equal({"D-2"}, Query("Select PropertyID From Property").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        End Using
    End Sub


    ''' <summary>
    ''' One case per stock screen is run. A save on a fresh screen whose key box was never filled
    ''' must show exactly this warning, with its trailing space, and write no row.
    ''' </summary>
    <Theory>
    <InlineData("mnuCar", "Frm_car", "Car", "ไม่มีการป้อนเลขเครื่องยนต์โปรดตรวจสอบ ! ")>
    <InlineData("mnuElectronic", "Frm_electronic", "Electronic", "ไม่มีการป้อนหมายเลขเครื่อง โปรดตรวจสอบ ! ")>
    <InlineData("mnuOther", "Frm_other", "Other", "ไม่มีการรหัสหลักทรัพย์ โปรดตรวจสอบ ! ")>
    <InlineData("mnuProperty", "Frm_property", "Property", "ไม่มีการป้อนเลขที่หลักทรัพย์ โปรดตรวจสอบ ! ")>
    Public Sub ASaveWithTheKeyEmptyIsRefused(ByVal menu As String, ByVal screen As String, ByVal table As String, ByVal warning As String)
        NewDatabase()
        Using ui As New UiDriver
            ' Member finds the menu item and the toolbar button by name, so one test body serves
            ' all four screens.
            Member(Main, menu).PerformClick()
            Dim f As Form = Opened(screen)
            Member(f, "ToolStripSave").PerformClick()
            ' The warning must be the only message box the driver saw.
            Assert.Equal({warning}, ui.Messages.ToArray())
            Assert.Empty(Query("Select * From " & table).Rows)
        End Using
    End Sub

    ''' <summary>
    ''' A code typed into the accessory grid is looked up on entry. The known A1 gets its
    ''' description, the unknown ZZ is cleared from its cell, and only the A1 row is saved.
    ''' </summary>
    <Fact>
    Public Sub AccessoryCodesTypedInTheGridAreLookedUpAndUnknownOnesDropped()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            f.TxtCar_machineno.Text = "M1"
            Dim view = f.GridViewCaraccs
            view.FocusedRowHandle = 0
            view.SetFocusedRowCellValue(view.Columns("Accscode"), "A1")
            view.FocusedRowHandle = 1
            view.SetFocusedRowCellValue(view.Columns("Accscode"), "ZZ")
            Assert.Equal({"ยางอะไหล่", ""}, {view.GetRowCellValue(0, "Accsdes"), view.GetRowCellValue(1, "Accscode")})
            f.ToolStripSave.PerformClick()
            Assert.Equal({"A1"}, Query("Select Accscode From Caraccs").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub FunctionKeysOnTheCarScreenAndItsGridSaveAndClear()
        NewDatabase()
        CodeTables()
        Using ui As New UiDriver
            Dim f As Frm_car = OpenCar()
            ' OnKeyDown is protected on Control, so reflection calls it on the form to deliver a
            ' key as if pressed.
            Dim press As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
            f.TxtCar_machineno.Text = "M1"
            ' F2 saves M1. The same key sent to the accessories grid saves M2, giving the two rows
            ' counted below.
            press.Invoke(f, {New KeyEventArgs(Keys.F2)})
            f.TxtCar_machineno.Text = "M2"
            f.GridViewCaraccs.PerformKeyDown(Keys.F2) ' the accessories grid has the keys too
            Assert.Equal(2, Query("Select * From Car").Rows.Count)
            f.TxtCar_machineno.Text = "M3"
            ' F4 clears the screen, which empties the machine number box.
            press.Invoke(f, {New KeyEventArgs(Keys.F4)})
            Assert.Equal("", f.TxtCar_machineno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheCarSeekScreenListsCarsStillInStockUnlessCutOnesAreAskedFor()
        NewDatabase()
        ' M1 is stored with stock flag N and M2 with Y; the other columns keep their defaults.
        Exec("Insert Into Car (Car_machineno,Car_stock) Values ('M1','N')", "Insert Into Car (Car_machineno,Car_stock) Values ('M2','Y')")
        Using ui As New UiDriver
            Dim seek As New Frm_seekcar
            seek.Show()
            ' The default search lists only M1, the car with flag N, so the grid has one row.
            seek.BtnSeek.PerformClick()
            Assert.Equal("M1", seek.GridView.GetRowCellValue(0, "Car_machineno"))
            Assert.Equal(1, seek.GridView.RowCount)
            ' Changing the combo re-runs the search without another click, and the list then shows
            ' M2.
            seek.ComboCar_stock.SelectedIndex = 1
            Assert.Equal("M2", seek.GridView.GetRowCellValue(0, "Car_machineno"))
        End Using
    End Sub

    <Fact>
    Public Sub TheStockTypeOfOtherGoodsSetsItsStockFields()
        NewDatabase()
        Using ui As New UiDriver
            Dim f As Frm_other = OpenOther()
            ' A serial number is typed first, so the test can see it cleared when stock type 0 is
            ' chosen.
            f.TxtOther_SN.Text = "SN9"
            f.ComboOther_stock.SelectedIndex = 0
            f.ComboStocktype.SelectedIndex = 0
            ' The stock type takes effect when its combo is left. Type 0 clears the serial and
            ' sets the stock combo's text; type 1 sets the remaining stock to 1.
            Tab(f.ComboStocktype, f.TxtOtherID)
            Assert.Equal({"", "N = ยังไม่ตัด"}, {f.TxtOther_SN.Text, f.ComboOther_stock.Text})
            f.ComboStocktype.SelectedIndex = 1
            Tab(f.ComboStocktype, f.TxtOtherID)
            Assert.Equal(1D, f.TxtStockremain.Value)
        End Using
    End Sub


    <Theory>
    <InlineData("mnuCar", "Frm_car")>
    <InlineData("mnuElectronic", "Frm_electronic")>
    <InlineData("mnuOther", "Frm_other")>
    <InlineData("mnuProperty", "Frm_property")>
    Public Sub TheUsersRightsSetTheToolbarWhenTheScreenOpens(ByVal menu As String, ByVal screen As String)
        NewDatabase()
        ' The rights row is stored for user code 001, the user NewDatabase sets as current, and
        ' names the screen being opened. The toolbar state asserted below follows from this row
        ' alone.
        Exec("Insert Into Permission Values ('001','" & screen & "','',1,0,1,0,0,1)")
        Using ui As New UiDriver
            Member(Main, menu).PerformClick()
            Dim f As Form = Opened(screen)
            ' Save, delete, print and design buttons are read by name, and their Enabled values
            ' are compared in that order.
            Dim enabled = {"ToolStripSave", "ToolStripDel", "ToolStripPrint", "ToolStripDesign"}.Select(Function(b) Member(f, b).Enabled).ToArray()
            Assert.Equal({True, False, False, True}, enabled)
        End Using
    End Sub
End Class
