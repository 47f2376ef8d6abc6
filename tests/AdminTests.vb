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
                                                seek.GridView.PerformDoubleClick()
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
End Class
