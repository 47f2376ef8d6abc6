Imports NorsaTor

Public Class AdminTests
    <Fact>
    Public Sub UsersAddedEditedFoundDeletedAndOneLogsIn()
        NewDatabase()
        Using ui As New UiDriver
            Main.mnuPersoncode.PerformClick()
            Dim f = CType(Opened("Frm_personcode"), Frm_personcode)
            For Each u In {({"002", "Somchai", "abcd"}), ({"003", "Somsri", "efgh"})}
                f.TxtPersoncode.Text = u(0)
                f.TxtPersonname.Text = u(1)
                f.TxtPasswords.Text = u(2)
                f.ChkPrguser.Checked = True
                f.ToolStripSave.PerformClick()
            Next
            ui.OnForm("Frm_seekpersoncode", Sub(s)
                                                Dim seek = CType(s, Frm_seekpersoncode)
                                                seek.TxtSeek.Text = "Somsri"
                                                seek.BtnSeek.PerformClick()
                                                Console.WriteLine("seek rows " & seek.GridView.RowCount & String.Join("|", ui.Messages))
                                                seek.GridView.PerformDoubleClick()
                                                seek.Close()
                                            End Sub)
            f.BtnSeek.PerformClick()
            Assert.Equal("Somsri", f.TxtPersonname.Text)
            f.TxtPasswords.Text = "ijkl"
            f.ToolStripSave.PerformClick()
            f.TxtPersoncode.Text = "002"
            f.ToolStripDel.PerformClick()
            Assert.Equal({"001,Admin,1234,Y", "003,Somsri,ijkl,Y"}, Query("Select * From Personcode Order By Personcode").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
            Console.WriteLine(String.Join("|", ui.Messages))
            ui.OnForm("Frm_login", Sub(l)
                                       Dim login = CType(l, Frm_login)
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
            ui.Answer = DialogResult.Yes
            Main.ToolsBtnPermit.PerformClick()
            Dim f = CType(Opened("Frm_permission"), Frm_permission)
            ui.OnForm("Frm_seekpersoncode", Sub(s)
                                                CType(s, Frm_seekpersoncode).BtnSeek.PerformClick()
                                                CType(s, Frm_seekpersoncode).GridView.PerformDoubleClick()
                                            End Sub)
            f.BtnSeek.PerformClick()
            Assert.Equal("001", f.TxtUsercode.Text)
            f.GridControl.Focus()
            Console.WriteLine("focus " & f.GridControl.ContainsFocus)
            ui.OnForm("Frm_seekformlist", Sub(s)
                                              Dim seek = CType(s, Frm_seekformlist)
                                              seek.RadioButton2.Checked = True
                                              seek.TxtSeek.Text = "Frm_docno"
                                              seek.BtnSeek.PerformClick()
                                              seek.GridView.PerformDoubleClick()
                                          End Sub)
            f.GridView.MoveFirst()
            f.RepositoryItemButtonEdit1.PerformClick()
            Assert.Equal("ตั้งค่าเลขที่เอกสาร", f.GridView.GetFocusedRowCellValue("Formtext"))
            f.GridView.SetFocusedRowCellValue(f.GridView.Columns("Canadd"), True)
            Console.WriteLine("before " & f.GridView.RowCount & " " & CStr(f.GridView.GetRowCellValue(0, "Formname")) & " " & f.GridControl.ContainsFocus & f.TxtUsercode.Focused)
            AddHandler f.TxtUsercode.Leave, Sub() Console.WriteLine("leave " & Environment.StackTrace)
            f.ToolStripAdd.PerformClick()
            Console.WriteLine(String.Join("|", ui.Messages))
            For Each r As DataRow In Query("Select * From Permission").Rows
                Console.WriteLine(String.Join(",", r.ItemArray))
            Next
            Main.ToolsBtnDocno.PerformClick()
            Assert.Null(Opened("Frm_docno"))
            Main.mnuPersoncode.PerformClick()
            Assert.NotNull(Opened("Frm_personcode"))
        End Using
    End Sub
End Class
