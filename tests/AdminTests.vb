Imports NorsaTor
Imports DevComponents.DotNetBar.Rendering
Imports Stimulsoft.Report

' The administration jobs, each from its Frm_main item: users, permissions, company settings,
' document numbers and the program log.
Public Class AdminTests
    ''' <summary>
    ''' Each result row becomes one string of its fields joined by commas, so a whole table can be
    ''' compared with one array. A null or empty field leaves nothing between its commas, as in
    ''' "004,Clerk,,N".
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As String()
        Return Query(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)).ToArray()
    End Function

    ' In the user seek screen: list every user and take the first.
    Private Shared Sub PickFirstUser(ByVal s As Form)
        CType(s, Frm_seekpersoncode).BtnSeek.PerformClick()
        CType(s, Frm_seekpersoncode).GridView.PerformDoubleClick()
    End Sub

    <Fact>
    Public Sub UsersAddedEditedFoundDeletedAndOneLogsIn()
        NewDatabase()
        Using ui As New UiDriver
            ' Users 002 and 003 go in through the same screen: the boxes are refilled and saved
            ' each time. ChkPrguser ticked is what the final rows show as Y.
            Main.mnuPersoncode.PerformClick()
            Dim f = CType(Opened("Frm_personcode"), Frm_personcode)
            For Each u In {({"002", "Somchai", "abcd"}), ({"003", "Somsri", "efgh"})}
                f.TxtPersoncode.Text = u(0)
                f.TxtPersonname.Text = u(1)
                f.TxtPasswords.Text = u(2)
                f.ChkPrguser.Checked = True
                f.ToolStripSave.PerformClick()
            Next
            ' The handler is registered before the seek button is clicked, since that click opens
            ' Frm_seekpersoncode. Searching a name and double-clicking the found row loads that
            ' user back into the form.
            ui.OnForm("Frm_seekpersoncode", Sub(s)
                                                Dim seek = CType(s, Frm_seekpersoncode)
                                                seek.TxtSeek.Text = "Somsri"
                                                seek.BtnSeek.PerformClick()
                                                seek.GridView.PerformDoubleClick()
                                            End Sub)
            f.BtnSeek.PerformClick()
            Assert.Equal("Somsri", f.TxtPersonname.Text)
            ' Saving a code that already exists edits that user, so 003 ends with the password
            ' ijkl rather than as a second row.
            f.TxtPasswords.Text = "ijkl"
            f.ToolStripSave.PerformClick()
            ' Deleting needs only the code in the box. 002 goes, while 001, made by NewDatabase,
            ' and the edited 003 remain.
            f.TxtPersoncode.Text = "002"
            f.ToolStripDel.PerformClick()
            Assert.Equal({"001,Admin,1234,Y", "003,Somsri,ijkl,Y"}, Rows("Select * From Personcode Order By Personcode"))
            ui.OnForm("Frm_login", Sub(l)
                                       Dim login = CType(l, Frm_login)
                                       ' The login list names each user as code, space, colon,
                                       ' space, name.
                                       login.ComboUserName.SelectedItem = "003 : Somsri"
                                       login.TxtPassword.Text = "ijkl"
                                       login.Btnlogin.PerformClick()
                                   End Sub)
            Main.ToolsBtnLogin.PerformClick()
            Assert.Equal("[ User Name : 003 - Somsri ]", Main.UserStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ARightSavedWithCanopenOffKeepsTheScreenShut()
        NewDatabase()
        Using ui As New UiDriver
            ' Every confirmation question in this test is answered Yes, so saving the rights goes
            ' ahead.
            ui.Answer = DialogResult.Yes
            Main.ToolsBtnPermit.PerformClick()
            Dim f = CType(Opened("Frm_permission"), Frm_permission)
            ui.OnForm("Frm_seekpersoncode", AddressOf PickFirstUser)
            f.BtnSeek.PerformClick()
            Assert.Equal("001", f.TxtUsercode.Text)
            ' The grid takes focus before its row editor is used.
            f.GridControl.Focus()
            ui.OnForm("Frm_seekformlist", Sub(s)
                                              Dim seek = CType(s, Frm_seekformlist)
                                              ' RadioButton2 makes the seek screen search by
                                              ' screen name. The double-clicked row then fills the
                                              ' focused permission row, which the Formtext check
                                              ' below confirms.
                                              seek.RadioButton2.Checked = True
                                              seek.TxtSeek.Text = "Frm_docno"
                                              seek.BtnSeek.PerformClick()
                                              seek.GridView.PerformDoubleClick()
                                          End Sub)
            f.GridView.MoveFirst()
            f.RepositoryItemButtonEdit1.PerformClick()
            Assert.Equal("ตั้งค่าเลขที่เอกสาร", f.GridView.GetFocusedRowCellValue("Formtext"))
            ' Only Canadd is ticked. Canopen keeps the value a new row starts with, which the
            ' read-back below shows is False.
            f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Canadd"), True)
            f.ToolStripAdd.PerformClick()
            ui.OnForm("Frm_seekpersoncode", AddressOf PickFirstUser)
            ' Seeking user 001 again reloads the grid from the saved Permission rows, so a single
            ' row proves the save.
            f.BtnSeek.PerformClick()
            Assert.Equal(1, f.GridView.RowCount)
            Assert.Equal({"Frm_docno", "False", "True"}, {"Formname", "Canopen", "Canadd"}.Select(Function(c) CStr(f.GridView.GetRowCellValue(0, c))))
            Main.ToolsBtnDocno.PerformClick()
            ' Frm_docno stays shut because its saved row has Canopen off. Frm_personcode has no
            ' Permission row for 001 and still opens.
            Assert.Null(Opened("Frm_docno"))
            Main.mnuPersoncode.PerformClick()
            Assert.NotNull(Opened("Frm_personcode"))
        End Using
    End Sub

    <Fact>
    Public Sub CompanySettingsSavedTakeEffect()
        NewDatabase()
        Using ui As New UiDriver
            Main.ToolsBtnCompany.PerformClick()
            Dim f = CType(Opened("Frm_company"), Frm_company)
            ' NewDatabase starts the company with this name.
            Assert.Equal("บริษัท ตัวอย่าง จำกัด", f.TxtCompanyname.Text)
            f.TxtCompanyname.Text = "บริษัท ทดสอบ จำกัด"
            f.TxtTaxrate.Value = 10
            f.ComboRunningdigit.Text = "4"
            ' Colour index 2 is stored as 3 and turns the ribbon Blue. The fine type keeps its
            ' index, so index 2 is stored as 2.
            f.ComboFormcolor.SelectedIndex = 2
            f.ComboFinetype.SelectedIndex = 2
            f.TxtFinetype2.Value = 1.5D
            f.ToolStripSave.PerformClick()
            ' After a good save the form closes itself. The globals already hold the new values,
            ' so RunDigit(4) now pads to four digits, giving "0004".
            Assert.True(f.IsDisposed)
            Assert.Equal(eOffice2007ColorScheme.Blue, Main.MainRibbonControl.Office2007ColorTable)
            Assert.Equal({"บริษัท ทดสอบ จำกัด", "10", "4", "0004", "2"}, {myCompanyName, CStr(myTaxrate), myRunDigit, RunDigit(4), myFinetype})
            Assert.Equal({"บริษัท ทดสอบ จำกัด,10,4,3,2"}, Rows("Select Companyname,Taxrate,Runningdigit,Formcolor,Finetype From Company"))
            ' Reopening the screen reads the saved row back. Colour 3 shows as "3 = Blue", and the
            ' decimal fine rate 1.5 survives the round trip.
            Main.ToolsBtnCompany.PerformClick()
            f = CType(Opened("Frm_company"), Frm_company)
            Assert.Equal({"3 = Blue", "2 = แบบที่ 2", "1.5"}, {f.ComboFormcolor.Text, f.ComboFinetype.Text, CStr(f.TxtFinetype2.Value)})
        End Using
    End Sub

    <Fact>
    Public Sub DocumentNumbersShownAndSaved()
        NewDatabase()
        Using ui As New UiDriver
            Main.ToolsBtnDocno.PerformClick()
            Dim f = CType(Opened("Frm_docno"), Frm_docno)
            ' A new database starts the bill-tax prefix as IV and the loan-card prefix as LN.
            Assert.Equal("IV", f.TxtBilltaxdocref.Text)
            f.TxtBilltaxdocref.Text = "TX"
            f.TxtBilltaxdocrun.Value = 25
            f.TxtLoancarddocrun.Value = 7
            f.ToolStripSave.PerformClick()
            ' Only the bill-tax prefix and the two counters were changed, so LN reads back
            ' unchanged.
            Assert.Equal({"TX,25,LN,7"}, Rows("Select Billtaxdocref,Billtaxdocrun,Loancarddocref,Loancarddocrun From Docno"))
            Main.ToolsBtnDocno.PerformClick()
            f = CType(Opened("Frm_docno"), Frm_docno)
            Assert.Equal({"TX", "25"}, {f.TxtBilltaxdocref.Text, CStr(f.TxtBilltaxdocrun.Value)})
        End Using
    End Sub

    <Fact>
    Public Sub ProgramLogListedByTypeAndDateDeletedAndPrinted()
        NewDatabase()
        For Each e In {({"บันทึกประวัติ", "A", "01/03/2024"}), ({"บันทึกประวัติ", "E", "02/03/2024"}), ({"ใบเสร็จ", "A", "02/03/2024"}), ({"ใบเสร็จ", "A", "20/03/2024"})}
            ' Parameters follow the question marks: Systemevent, then Days, then Eventdata, which
            ' is why e(2) comes before e(1). Dates are written day first, and Item numbers follow
            ' insertion order, 1 to 4.
            Query("Insert Into Programlog (Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode) Values (?,'Frm_x','R1',?,'10:00',?,'001')", e(0), e(2), e(1))
        Next
        Using ui As New UiDriver
            Main.ToolsBtnProgramlog.PerformClick()
            Dim f = CType(Opened("Frm_programlog"), Frm_programlog)
            ' The event-type list holds a first entry and then the two Systemevent values inserted
            ' above.
            Assert.Equal({"ทั้งหมด", "บันทึกประวัติ", "ใบเสร็จ"}, f.ComboSystemevent.Items.Cast(Of Object).Select(Function(x) CStr(x)))
            f.TxtBeginday.DateTime = #3/1/2024#
            f.TxtEndday.DateTime = #3/10/2024#
            ' Item 4, dated 20 March, falls outside the range. Of items 1 to 3, the second
            ' entry-data choice keeps two rows, and the third event type below narrows them to
            ' item 3.
            f.ComboEventdata.SelectedIndex = 1
            Assert.Equal(2, f.GridView.RowCount)
            f.ComboSystemevent.SelectedIndex = 2
            Assert.Equal("ใบเสร็จ", f.GridView.GetRowCellValue(0, "Systemevent"))
            Assert.Equal(1, f.GridView.RowCount)
            ' Print sends only the one row on screen to the report, and delete removes only that
            ' row, leaving items 1, 2 and 4.
            f.ToolStripPrint.PerformClick()
            Assert.Equal(1, StiReport.LastReport.Tables("Programlog").Rows.Count)
            f.ToolStripDel.PerformClick()
            Assert.Equal({"1", "2", "4"}, Rows("Select Item From Programlog Order By Item"))
        End Using
    End Sub

    ' Rules the jobs rest on.

    <Fact>
    Public Sub AnEmptyCodeIsRefusedAndOnlyProgramUsersAreOfferedAtLogin()
        NewDatabase()
        Using ui As New UiDriver
            Main.mnuPersoncode.PerformClick()
            Dim f = CType(Opened("Frm_personcode"), Frm_personcode)
            f.TxtPersonname.Text = "ไม่มีรหัส"
            ' Saving with no code gives only the missing-code message. Messages holds nothing
            ' else, so no confirmation was asked first.
            f.ToolStripSave.PerformClick()
            Assert.Equal({"ไม่มีการป้อนรหัสโปรดตรวจสอบ ! "}, ui.Messages)
            f.TxtPersoncode.Text = "004"
            f.TxtPersonname.Text = "Clerk"
            ' With ChkPrguser unticked and no password typed, user 004 is stored with an empty
            ' password and N.
            f.ToolStripSave.PerformClick()
            Assert.Equal({"001,Admin,1234,Y", "004,Clerk,,N"}, Rows("Select * From Personcode Order By Personcode"))
            ' Only users marked Y are offered, so 004 is missing. Closing the screen ends the
            ' login without a choice.
            ui.OnForm("Frm_login", Sub(l)
                                       Assert.Equal({"001 : Admin"}, CType(l, Frm_login).ComboUserName.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                                       l.Close()
                                   End Sub)
            Main.ToolsBtnLogin.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AScreenHonoursTheRightsItOpensWith()
        NewDatabase()
        ' A Permission row for 001 on Frm_docno exists before the screen opens. Its rights leave
        ' the save button disabled.
        Query("Insert Into Permission Values ('001','Frm_docno','',1,0,1,1,1,1)")
        Using ui As New UiDriver
            Main.ToolsBtnDocno.PerformClick()
            Dim f = CType(Opened("Frm_docno"), Frm_docno)
            Assert.False(f.ToolStripSave.Enabled)
            f.TxtBilltaxdocrun.Value = 25
            ' OnKeyDown is protected on Form, so it is invoked through reflection to press F2 as a
            ' shortcut. The shortcut must keep the same right as the button: no message appears
            ' and Billtaxdocrun stays 0.
            GetType(Form).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F2)})
            Assert.Empty(ui.Messages)
            Assert.Equal({"0"}, Rows("Select Billtaxdocrun From Docno"))
        End Using
    End Sub

    <Fact>
    Public Sub SavingRightsAgainReplacesTheUsersRows()
        NewDatabase()
        Using ui As New UiDriver
            ui.Answer = DialogResult.Yes
            Main.ToolsBtnPermit.PerformClick()
            Dim f = CType(Opened("Frm_permission"), Frm_permission)
            ui.OnForm("Frm_seekpersoncode", AddressOf PickFirstUser)
            f.BtnSeek.PerformClick()
            f.GridControl.Focus()
            ' BtnAddAuto fills the grid with every screen in Formlist. After saving, each one has
            ' Canopen and Candesign set, so the count matches Formlist.
            f.BtnAddAuto.PerformClick()
            f.ToolStripAdd.PerformClick()
            Dim screens As Integer = Query("Select * From Formlist").Rows.Count
            Assert.Equal(screens, Query("Select * From Permission Where Personcode='001' And Canopen And Candesign").Rows.Count)
            ui.OnForm("Frm_seekpersoncode", AddressOf PickFirstUser)
            f.BtnSeek.PerformClick()
            f.GridControl.Focus()
            f.GridView.MoveFirst()
            ' After reloading 001, the first row is removed and Canprint is cleared on the row
            ' that then has focus. Saving again must replace the user's rows rather than add to
            ' them, leaving one fewer than Formlist and exactly one with Canprint off.
            f.BtnRemoveItem.PerformClick()
            f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Canprint"), False)
            f.ToolStripAdd.PerformClick()
            Assert.Equal({CStr(screens - 1), "1"}, {CStr(Query("Select * From Permission").Rows.Count), CStr(Query("Select * From Permission Where Not Canprint").Rows.Count)})
        End Using
    End Sub

    <Fact>
    Public Sub AFailedCompanySaveChangesNothing()
        NewDatabase()
        ' myCompanyName is shared state, so it is set to the starting name here. The later check
        ' then does not depend on what an earlier test left.
        myCompanyName = "บริษัท ตัวอย่าง จำกัด"
        Using ui As New UiDriver
            Main.ToolsBtnCompany.PerformClick()
            Dim f = CType(Opened("Frm_company"), Frm_company)
            f.TxtCompanyname.Text = "บริษัท ทดสอบ จำกัด"
            f.TxtFinetype1.Value = 3
            ' "x" is not a digit count, so the save fails with an error message.
            f.ComboRunningdigit.Text = "x"
            f.ToolStripSave.PerformClick()
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก", ui.Messages.Last())
            ' The two one-row tables are read together as one row. Neither the new name nor
            ' Finetype1, typed as 3, was stored.
            Assert.Equal({"บริษัท ตัวอย่าง จำกัด,0"}, Rows("Select Companyname,Finetype1 From Company,Fineformula"))
            Assert.Equal("บริษัท ตัวอย่าง จำกัด", myCompanyName)
            Assert.Same(f, Opened("Frm_company")) ' the edits stay on screen to be put right
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyLogRangePrintsNothingAndAllTypesDeleteTheWholeRange()
        NewDatabase()
        ' Three log entries, dated 1, 2 and 20 March, get Item numbers 1 to 3.
        For Each d In {"01/03/2024", "02/03/2024", "20/03/2024"}
            Query("Insert Into Programlog (Systemevent,Days,Eventdata) Values ('x',?,'A')", d)
        Next
        Using ui As New UiDriver
            Main.ToolsBtnProgramlog.PerformClick()
            Dim f = CType(Opened("Frm_programlog"), Frm_programlog)
            ' Printing with the screen's starting range finds no rows. The latest StiReport has no
            ' template loaded, and the no-data message is shown instead.
            f.ToolStripPrint.PerformClick()
            Assert.Null(StiReport.LastReport.ReportFile)
            Assert.Equal("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", ui.Messages.Last())
            ' With every event type still chosen, deleting removes both entries from 1 and 2 March
            ' and leaves item 3.
            f.TxtBeginday.DateTime = #3/1/2024#
            f.TxtEndday.DateTime = #3/2/2024#
            f.ToolStripDel.PerformClick()
            Assert.Equal({"3"}, Rows("Select Item From Programlog"))
        End Using
    End Sub
End Class
