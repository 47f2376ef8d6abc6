Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports NorsaTor
Imports Stimulsoft.Report

' The fourteen code screens, each opened from its main-window item (mnu + the screen's name):
' codes are added, edited, found through the screen's seek screen, deleted and printed.
Public Class CodeTableTests
    Private Function Open(ByVal screen As String) As Form
        ' The menu item's name is built from the screen name: the text after "Frm_" with its first
        ' letter upper-cased, so "Frm_carbrand" gives mnuCarbrand. Reflection reaches it as a
        ' non-public instance property of Frm_main.
        Dim item As String = "mnu" & UCase(screen.Substring(4, 1)) & screen.Substring(5)
        CType(GetType(Frm_main).GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main), DevComponents.DotNetBar.ButtonItem).PerformClick()
        Return Opened(screen)
    End Function

    Private Shared Function Box(ByVal f As Form, ByVal name As String) As Control
        ' Searches the whole control tree by name and takes the first match. A missing name throws
        ' rather than returning nothing.
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Tool(ByVal f As Form, ByVal item As String)
        ' Each screen's buttons are items, found by name, on a ToolStrip control named
        ' "ToolStrip".
        CType(Box(f, "ToolStrip"), ToolStrip).Items(item).PerformClick()
    End Sub

    Private Shared Sub Save(ByVal f As Form, ByVal codeBox As String, ByVal code As String, ByVal desBox As String, ByVal des As String)
        Box(f, codeBox).Text = code
        Box(f, desBox).Text = des
        Tool(f, "ToolStripSave")
    End Sub

    ' The screen's seek button opens its seek screen; there the code is sought and its row double-clicked.
    Private Shared Sub Find(ByVal ui As UiDriver, ByVal f As Form, ByVal code As String)
        ' The seek screen is named after the code screen, so "Frm_carbrand" gives
        ' "Frm_seekcarbrand". The handler is registered before BtnSeek opens it, and it asserts
        ' exactly one match so the double-click cannot take a wrong row.
        ui.OnForm("Frm_seek" & f.Name.Substring(4), Sub(seek)
                                                         CType(Box(seek, "RadioButton2"), RadioButton).Checked = True
                                                         Box(seek, "TxtSeek").Text = code
                                                         CType(Box(seek, "BtnSeek"), Button).PerformClick()
                                                         Dim view = CType(CType(Box(seek, "GridControl"), GridControl).MainView, GridView)
                                                         Assert.Equal(1, view.RowCount)
                                                         view.PerformDoubleClick()
                                                     End Sub)
        CType(Box(f, "BtnSeek"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub CarBrandsAreAddedEditedFoundDeletedAndPrinted()
        NewDatabase()
        Using ui As New UiDriver
            Dim f As Form = Open("Frm_carbrand")
            Save(f, "TxtCar_brandcode", "TY", "TxtCar_brand", "โตโยตา")
            Save(f, "TxtCar_brandcode", "HD", "TxtCar_brand", "ฮอนด้า")
            ' Saving TY a second time edits it rather than adding, which is why the third message
            ' asks to edit. The later name check shows the corrected spelling was kept.
            Save(f, "TxtCar_brandcode", "TY", "TxtCar_brand", "โตโยต้า")
            ' Seeking "T" matches only TY, since HD does not contain it.
            Find(ui, f, "T")
            Assert.Equal("โตโยต้า", Box(f, "TxtCar_brand").Text)
            Find(ui, f, "HD")
            Tool(f, "ToolStripDel")
            ' Deleting clears the screen, and printing afterwards sends only the remaining TY row
            ' with its edited name.
            Assert.Equal("", Box(f, "TxtCar_brandcode").Text)
            Tool(f, "ToolStripPrint")
            Dim rows = StiReport.LastReport.Tables("Car_brand").Rows
            Assert.Equal({"TY", "โตโยต้า"}, rows.Cast(Of DataRow).Single().ItemArray)
            ' A save with an empty code is refused with a message and no confirmation, so the
            ' table keeps its one row.
            Save(f, "TxtCar_brandcode", "", "TxtCar_brand", "ไม่มีรหัส")
            Assert.Equal(1, Query("Select * From Car_brand").Rows.Count)
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?",
                          "ต้องการลบข้อมูลนี้หรือไม่ ?", "ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "}, ui.Messages.ToArray())
        End Using
    End Sub

    <Theory>
    <InlineData("Frm_zonecode", "TxtZonecode", "TxtZonedes", "Zonecode")>
    <InlineData("Frm_locationcode", "TxtLocationcode", "TxtLocationdes", "Locationcode")>
    <InlineData("Frm_accessorycode", "TxtAccscode", "TxtAccsdes", "Accessorycode")>
    <InlineData("Frm_carbrand", "TxtCar_brandcode", "TxtCar_brand", "Car_brand")>
    <InlineData("Frm_carpart", "TxtCar_code", "TxtCar_part", "Car_part")>
    <InlineData("Frm_electronicbrand", "TxtElectronic_brandcode", "TxtElectronic_brand", "Electronic_brand")>
    <InlineData("Frm_electronicpart", "TxtElectronic_code", "TxtElectronic_part", "Electronic_part")>
    <InlineData("Frm_otherbrand", "TxtOther_brandcode", "TxtOther_brand", "Other_brand")>
    <InlineData("Frm_otherpart", "TxtOther_code", "TxtOther_part", "Other_part")>
    <InlineData("Frm_propertypart", "TxtProperty_code", "TxtProperty_part", "Property_part")>
    <InlineData("Frm_landzone", "TxtLandzone", "TxtLanddes", "Landzone")>
    <InlineData("Frm_servicecode", "TxtServicecode", "TxtServicedes", "Servicecode")>
    <InlineData("Frm_appointcode", "TxtAppointcode", "TxtAppointdes", "Appointcode")>
    <InlineData("Frm_cardtype", "TxtCardtype", "TxtCarddes", "Cardtype")>
    Public Sub EachCodeScreenAddsFindsAndDeletesACode(ByVal screen As String, ByVal codeBox As String, ByVal desBox As String, ByVal table As String)
        NewDatabase()
        Using ui As New UiDriver
            Dim f As Form = Open(screen)
            ' Each screen asks one confirmation to save and one to delete, and its table is empty
            ' again after the delete.
            Save(f, codeBox, "A01", desBox, "รายการทดสอบ")
            Assert.Equal(1, Query("Select * From " & table).Rows.Count)
            Find(ui, f, "A01")
            Assert.Equal("รายการทดสอบ", Box(f, desBox).Text)
            Tool(f, "ToolStripDel")
            Assert.Equal(0, Query("Select * From " & table).Rows.Count)
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?"}, ui.Messages.ToArray())
        End Using
    End Sub
End Class
