''' <summary>
''' Lets a user view and edit the application's company settings and fine-formula values, and save
''' them to the database. On load it runs in a fixed order: the permission lookup first, then the
''' Company row, then the Fineformula row. Each database method shares the module-level connection
''' `myConn`, reopening it with `myStrConn` and closing it again when done. `mCanadd`, set by the
''' permission check, gates `SaveData`. A save updates both tables in one transaction, then copies
''' the saved values into the application-wide `my*` variables and applies the chosen colour scheme
''' to the main ribbon.
''' </summary>
Public Class Frm_company
    ''' <summary>
    ''' Defaults to allowed and is replaced only when a Permission row matches this user and form.
    ''' </summary>
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Stays True when no Permission row matches, so a missing row means saving is allowed;
    ''' `SaveData` and the save button both depend on it.
    ''' </summary>
    Dim mCanadd As Boolean = True

    ''' <summary>
    ''' The permission check runs first so the save button is already disabled before any data is
    ''' shown.
    ''' </summary>
    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CleckPermission()
        ShowCompany()
        Call ShowFineformula()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab (the "+"
    ''' prefix in SendKeys syntax). F2 saves and F9 closes. The form sees keys pressed in child
    ''' controls only when its KeyPreview is on.
    ''' </summary>
    Private Sub Frm_company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    Private Sub Frm_company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already moved focus in KeyDown, so the keypress is marked handled to stop the
        ' focused control from also acting on the carriage return.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()
        Dim myCom As New OleDb.OleDbCommand
        ' The form's Name is the key matched against Formname, so renaming the form changes which
        ' Permission row applies.
        Dim myForm As String = Me.Name
        Dim mySql As String
        Dim myDR As OleDb.OleDbDataReader
        Try
            With myConn
                ' ConnectionString can only be changed while the connection is closed, hence the
                ' close before reassigning and reopening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Permission " & _
                    "Where Personcode=? "
            mySql &= "And Formname=?"
            With myCom
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' OleDb binds "?" placeholders by position and ignores parameter names, so these
                ' two must be added in the same order as Personcode and Formname appear in the
                ' SQL.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myForm)
                myDR = .ExecuteReader
            End With
            ' Only the first matching row is read; if none exists, both flags keep their True
            ' defaults.
            myDR.Read()
            If myDR.HasRows Then
                ' The field values are converted implicitly to Boolean.
                mCanopen = myDR.Item("Canopen")
                mCanadd = myDR.Item("Canadd")
                If mCanadd = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSaveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        ' Returns silently when saving is denied, which also blocks the F2 shortcut that bypasses
        ' the disabled toolbar button.
        If mCanadd = False Then Exit Sub
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim myTrans As OleDb.OleDbTransaction = Nothing
        Dim myCom As New OleDb.OleDbCommand
        Dim mySql As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Both UPDATE statements share this transaction, so Company and Fineformula are
            ' committed together or not at all.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Update Company Set "
            mySql &= "Companyname=?,"
            mySql &= "CompanySname=?,"
            mySql &= "Companyaddr1=?,"
            mySql &= "Companyaddr2=?,"
            mySql &= "Companytel=?,"
            mySql &= "Companyfax=?,"
            mySql &= "Companymail=?,"
            mySql &= "Companyweb=?,"
            mySql &= "Companytax=?,"
            mySql &= "Companyreg=?,"
            mySql &= "Settax=?,"
            ' Taxrate, Logclear and Dayadj are written into the SQL text as literals and have no
            ' "?" placeholder. The bound parameters below therefore follow only the order of the
            ' remaining placeholders.
            mySql &= "Taxrate=" & TxtTaxrate.Value & ","
            mySql &= "Runningdoc=?,"
            mySql &= "Runningdigit=?,"
            mySql &= "ClearText=?,"
            mySql &= "Formcolor =?, "
            mySql &= "Seekauto =?, "
            mySql &= "Logclear =" & TxtLogclear.Value & ","
            mySql &= "Dayadj =" & TxtDayadj.Value & ","
            mySql &= "Finetype =?"
            With myCom
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                ' Seventeen parameters are added here, one per "?" in the order they appear above;
                ' reordering either side shifts every value into the wrong column.
                .Parameters.AddWithValue("@Companyname", TxtCompanyname.Text)
                .Parameters.AddWithValue("@CompanySname", TxtCompanySname.Text)
                .Parameters.AddWithValue("@Companyaddr1", TxtCompanyaddr1.Text)
                .Parameters.AddWithValue("@Companyaddr2", TxtCompanyaddr2.Text)
                .Parameters.AddWithValue("@Companytel", TxtCompanytel.Text)
                .Parameters.AddWithValue("@Companyfax", TxtCompanyfax.Text)
                .Parameters.AddWithValue("@Companymail", TxtCompanymail.Text)
                .Parameters.AddWithValue("@Companyweb", TxtCompanyweb.Text)
                .Parameters.AddWithValue("@Companytax", TxtCompanytax.Text)
                .Parameters.AddWithValue("@Companyreg", TxtCompanyreg.Text)
                ' Only the first character of each combo's text is stored, so an item shown as "1
                ' …" saves "1".
                .Parameters.AddWithValue("@Settax", Mid(ComboSettax.Text, 1, 1))
                .Parameters.AddWithValue("@Runningdoc", Mid(ComboRunningdoc.Text, 1, 1))
                ' The first character goes through `CDec` and back to text, for example "5"
                ' becomes 5D and then "5". A non-digit first character throws and triggers the
                ' rollback.
                .Parameters.AddWithValue("@Runningdigit", CStr(CDec(Mid(ComboRunningdigit.Text, 1, 1))))
                .Parameters.AddWithValue("@ClearText", Mid(ComboClearText.Text, 1, 1))
                .Parameters.AddWithValue("@Formcolor", Mid(ComboFormcolor.Text, 1, 1))
                .Parameters.AddWithValue("@Seekauto", Mid(ComboSeekauto.Text, 1, 1))
                .Parameters.AddWithValue("@Finetype", Mid(ComboFinetype.Text, 1, 1))
                .ExecuteNonQuery()
            End With

            mySql = "Update Fineformula Set "
            mySql &= "Finetype1=" & TxtFinetype1.Value & ","
            mySql &= "Finetype2=" & TxtFinetype2.Value & ","
            mySql &= "Finetype3=" & TxtFinetype3.Value & " "
            With myCom
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                ' Clearing drops the seventeen parameters left over from the Company update before
                ' running a statement with no placeholders.
                .Parameters.Clear()
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' The global copies are refreshed only after Commit succeeds, so they never hold
            ' values that were rolled back.
            myCompanyName = TxtCompanyname.Text
            myCompanySName = TxtCompanySname.Text
            myCompanyAddr1 = TxtCompanyaddr1.Text
            myCompanyAddr2 = TxtCompanyaddr2.Text
            myCompanyTel = TxtCompanytel.Text
            myCompanyFax = TxtCompanyfax.Text
            myCompanyTax = TxtCompanytax.Text
            myCompanyReg = TxtCompanyreg.Text
            myCompanyMail = TxtCompanymail.Text
            myCompanyWeb = TxtCompanyweb.Text
            mySetTax = Mid(ComboSettax.Text, 1, 1)
            myTaxrate = TxtTaxrate.Value
            myRunDoc = Mid(ComboRunningdoc.Text, 1, 1)
            myRunDigit = Mid(ComboRunningdigit.Text, 1, 1)
            myClearText = Mid(ComboClearText.Text, 1, 1)
            myFormcolor = Mid(ComboFormcolor.Text, 1, 1)
            mySeekauto = Mid(ComboSeekauto.Text, 1, 1)
            myLogclear = TxtLogclear.Value
            myDayadj = TxtDayadj.Value
            myFinetype = Mid(ComboFinetype.Text, 1, 1)
            ' Colour codes "1", "2" and "3" select Black, Silver and Blue; any other code leaves
            ' the ribbon scheme unchanged.
            If myFormcolor = "1" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
            End If
            If myFormcolor = "2" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
            End If
            If myFormcolor = "3" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' `myTrans` is still Nothing if opening the connection or beginning the transaction
            ' failed, so the rollback has its own Try and any error from it is ignored.
            Try
                myTrans.Rollback()
            Catch
            End Try
            ' Exit Sub still runs the Finally block, so the connection is closed while the form
            ' stays open.
            Exit Sub
        Finally
            myConn.Close()
        End Try
        ' This runs only after a successful save, so the form stays open when a save fails.
        Close()
    End Sub


    ''' <summary>
    ''' Fills the controls from the first Company row. If a conversion fails, for example a database
    ''' null going into a Text property, control jumps to the Catch and the remaining controls keep
    ''' their previous contents.
    ''' </summary>
    Private Sub ShowCompany()
        Dim myCom As New OleDb.OleDbCommand
        Dim mySql As String
        Dim myDR As OleDb.OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Company "
            With myCom
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                myDR = .ExecuteReader
            End With
            myDR.Read()
            If myDR.HasRows Then
                TxtCompanyname.Text = myDR.Item("Companyname")
                TxtCompanySname.Text = myDR.Item("CompanySname")
                TxtCompanyaddr1.Text = myDR.Item("Companyaddr1")
                TxtCompanyaddr2.Text = myDR.Item("Companyaddr2")
                TxtCompanytel.Text = myDR.Item("Companytel")
                TxtCompanyfax.Text = myDR.Item("Companyfax")
                TxtCompanymail.Text = myDR.Item("Companymail")
                TxtCompanyweb.Text = myDR.Item("Companyweb")
                TxtCompanytax.Text = myDR.Item("Companytax")
                TxtCompanyreg.Text = myDR.Item("Companyreg")
                ' Settax is stored as a one-based code, so "1" selects index 0, matching the
                ' first-character value that `SaveData` writes.
                ComboSettax.SelectedIndex = CInt(myDR.Item("Settax")) - 1
                TxtTaxrate.Value = myDR.Item("Taxrate")
                ComboRunningdoc.Text = myDR.Item("Runningdoc")
                ComboRunningdigit.Text = myDR.Item("Runningdigit")
                ComboClearText.Text = myDR.Item("ClearText")
                ' Formcolor "1" to "3" maps to indexes 0 to 2; any other value leaves the current
                ' selection unchanged.
                If myDR.Item("Formcolor") = "1" Then ComboFormcolor.SelectedIndex = 0
                If myDR.Item("Formcolor") = "2" Then ComboFormcolor.SelectedIndex = 1
                If myDR.Item("Formcolor") = "3" Then ComboFormcolor.SelectedIndex = 2
                ComboSeekauto.Text = myDR.Item("Seekauto")
                TxtLogclear.Value = myDR.Item("Logclear")
                TxtDayadj.Value = myDR.Item("Dayadj")
                ' Finetype is used directly as a zero-based index, so a stored 0 selects the first
                ' item.
                ComboFinetype.SelectedIndex = myDR.Item("Finetype")
            End If
            myDR.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the three fine-formula values from the first Fineformula row into numeric inputs;
    ''' `SaveData` later writes them back as literal numbers.
    ''' </summary>
    Private Sub ShowFineformula()
        Dim myCom As New OleDb.OleDbCommand
        Dim mySql As String
        Dim myDR As OleDb.OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Fineformula "
            With myCom
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                myDR = .ExecuteReader
            End With
            myDR.Read()
            If myDR.HasRows Then
                TxtFinetype1.Value = myDR.Item("Finetype1")
                TxtFinetype2.Value = myDR.Item("Finetype2")
                TxtFinetype3.Value = myDR.Item("Finetype3")
            End If
            myDR.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving; any edits not yet saved are discarded.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub


End Class
