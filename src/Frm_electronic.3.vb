' Implements the record actions of an electronic-equipment form: adding, editing, deleting,
' looking up, printing and designing reports for rows of the Electronic table, keyed by serial
' number. Each database method resets the shared myConn from myStrConn, opens it, works, and
' closes it again, so no method relies on a connection left open by another. Writes run inside a
' ReadCommitted transaction that also holds a SaveLog entry, so the data change and its log line
' commit or roll back together. Seek buttons open a modal picker and then read
' myFormParameterStrA, while Leave handlers look up whatever was typed.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Partial Public Class Frm_electronic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts the form's fields as a new Electronic row, keyed by the serial number, and logs the
    ''' insert as "A" in the same transaction.
    ''' </summary>
    Private Sub AddData()
        ' The permission flag is checked before anything else, so a user without add rights gets
        ' no prompt and no database work.
        If mCanadd = False Then Exit Sub
        Dim MyTrans As OleDbTransaction
        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand

        ' An empty serial number stops the save with a warning before the confirmation prompt,
        ' since every row is keyed by it.
        If TxtElectronic_SN.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนหมายเลขเครื่อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' Any open state of the shared connection is discarded and it is reopened from
            ' myStrConn, so the transaction below starts on a fresh connection.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The column list and the eighteen ? placeholders must stay in the same order as the
            ' AddWithValue calls below. OleDb binds ? markers by position, so the parameter names
            ' are only labels.
            mySQL = "Insert Into Electronic(Electronic_SN,Electronic_code,Electronic_part,Electronic_brandcode,Electronic_brand,"
            mySQL = mySQL & " Electronic_model,Electronic_color,Electronic_other,Electronic_status,Comments,Refproduct,"
            mySQL = mySQL & " Arcardtype,Electronic_cost,Electronic_price,Electronic_stock,Electronic_locationcode,"
            mySQL = mySQL & " Electronic_locationdes,Electronic_pictpath )"

            mySQL = mySQL & " Values (?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?,"
            mySQL = mySQL & "?)"

            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
                .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                .Parameters.AddWithValue("@Electronic_part", TxtElectronic_part.Text)
                .Parameters.AddWithValue("@Electronic_brandcode", TxtElectronic_brandcode.Text)
                .Parameters.AddWithValue("@Electronic_brand", TxtElectronic_brand.Text)
                .Parameters.AddWithValue("@Electronic_model", TxtElectronic_model.Text)
                .Parameters.AddWithValue("@Electronic_color", TxtElectronic_color.Text)
                .Parameters.AddWithValue("@Electronic_other", TxtElectronic_other.Text)
                ' Only the first character of the combo text is stored. ShowElectronic turns the
                ' stored status back into a list index by subtracting one.
                .Parameters.AddWithValue("@Electronic_status", Mid(ComboElectronic_status.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                ' Cost and price come from numeric controls through Value, not Text, so they reach
                ' the database as numbers rather than strings.
                .Parameters.AddWithValue("@Electronic_cost", TxtElectronic_cost.Value)
                .Parameters.AddWithValue("@Electronic_price", TxtElectronic_price.Value)
                .Parameters.AddWithValue("@Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Electronic_locationcode", TxtElectronic_locationcode.Text)
                .Parameters.AddWithValue("@Electronic_locationdes", TxtElectronic_locationdes.Text)
                .Parameters.AddWithValue("@Electronic_pictpath", TxtElectronic_pictpath.Text)
                ' The command must be given both the connection and the open transaction. A
                ' command on a connection with a pending transaction cannot run outside it.
                .Connection = myConn
                .Transaction = MyTrans
                .ExecuteNonQuery()
            End With

            ' The log row is written in the same transaction as the insert, so a failed log entry
            ' undoes the insert as well.
            Call SaveLog("A", MyTrans)

            MyTrans.Commit()

            ' The form is cleared after a successful add only when the shared myClearText setting
            ' is "Y"; otherwise the entered values stay for the next record.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own empty Try because MyTrans is still Nothing if the failure came
            ' before BeginTransaction, for example when the connection would not open.
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            ' Finally closes the connection on every path, including the failure and rollback
            ' paths.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the Electronic row whose serial number matches the form, overwriting every other
    ''' column with the form's values, and logs the change as "E".
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim MyTrans As OleDbTransaction
        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand

        If TxtElectronic_SN.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนหมายเลขเครื่อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The serial number itself is not in the Set list. It serves only as the Where key, so
            ' this method cannot rename a record.
            mySQL = "Update Electronic Set "
            mySQL = mySQL & "Electronic_code=?,"
            mySQL = mySQL & "Electronic_part=?,"
            mySQL = mySQL & "Electronic_brandcode=?,"
            mySQL = mySQL & "Electronic_brand=?,"
            mySQL = mySQL & "Electronic_model=?,"
            mySQL = mySQL & "Electronic_color=?,"
            mySQL = mySQL & "Electronic_other=?,"
            mySQL = mySQL & "Electronic_status=?,"
            mySQL = mySQL & "Comments=?,"
            mySQL = mySQL & "Refproduct=?,"
            mySQL = mySQL & "Arcardtype=?,"
            mySQL = mySQL & "Electronic_cost=?,"
            mySQL = mySQL & "Electronic_price=?,"
            mySQL = mySQL & "Electronic_stock=?,"
            mySQL = mySQL & "Electronic_locationcode=?,"
            mySQL = mySQL & "Electronic_locationdes=?,"
            mySQL = mySQL & "Electronic_pictpath=? "
            mySQL = mySQL & " Where Electronic_SN=?"

            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                .Parameters.AddWithValue("@Electronic_part", TxtElectronic_part.Text)
                .Parameters.AddWithValue("@Electronic_brandcode", TxtElectronic_brandcode.Text)
                .Parameters.AddWithValue("@Electronic_brand", TxtElectronic_brand.Text)
                .Parameters.AddWithValue("@Electronic_model", TxtElectronic_model.Text)
                .Parameters.AddWithValue("@Electronic_color", TxtElectronic_color.Text)
                .Parameters.AddWithValue("@Electronic_other", TxtElectronic_other.Text)
                .Parameters.AddWithValue("@Electronic_status", Mid(ComboElectronic_status.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Electronic_cost", TxtElectronic_cost.Value)
                .Parameters.AddWithValue("@Electronic_price", TxtElectronic_price.Value)
                .Parameters.AddWithValue("@Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Electronic_locationcode", TxtElectronic_locationcode.Text)
                .Parameters.AddWithValue("@Electronic_locationdes", TxtElectronic_locationdes.Text)
                .Parameters.AddWithValue("@Electronic_pictpath", TxtElectronic_pictpath.Text)
                ' The serial number is added last because its ? is the last one in the text, after
                ' the seventeen Set placeholders.
                .Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
                .Connection = myConn
                .Transaction = MyTrans
                .ExecuteNonQuery()
            End With

            ' Editing a serial number that matches no row still runs the update with zero rows
            ' affected, and the "E" log entry is still committed.
            Call SaveLog("E", MyTrans)

            MyTrans.Commit()

            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Checks that the row exists, then deletes it and writes a "D" log entry in one transaction,
    ''' and always clears the form after a successful delete.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim MyTrans As OleDbTransaction
        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand
        Dim mDrd As OleDbDataReader

        If TxtElectronic_SN.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนหมายเลขเครื่อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The existence check runs without a transaction; only the delete and its log share
            ' one.
            mySQL = "Select * From Electronic  Where Electronic_SN=? "
            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
                .Connection = myConn
                mDrd = .ExecuteReader()
            End With
            ' Read is called before HasRows, but HasRows depends only on whether the query
            ' returned any row, so a missing serial number shows a warning and leaves. Finally
            ' still closes the connection.
            mDrd.Read()
            If mDrd.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader is closed before the transaction begins, because the same connection then
            ' runs the delete.
            mDrd.Close()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySQL = "Delete From Electronic "
            mySQL = mySQL & "Where Electronic_SN=? "

            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                ' The command still holds the serial number parameter from the select. Without
                ' Clear the delete would carry two parameters for its one placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
                .Connection = myConn
                .Transaction = MyTrans
                .ExecuteNonQuery()
            End With

            ' Logging shares the delete's transaction, so a failed log write also restores the
            ' row.
            Call SaveLog("D", MyTrans)

            MyTrans.Commit()

            ' Unlike add and edit, delete clears the form without checking myClearText, because
            ' the shown record no longer exists.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the serial-number picker as a modal dialog. After it closes, loads the record for
    ''' whatever myFormParameterStrA then holds.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic.Click

        Dim f As New Frm_seekelectronic

        ' The picker is placed at a fixed screen position before it is shown. The same point is
        ' used by the other seek buttons.
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)

        ' If myFormParameterStrA is empty, ShowElectronic leaves before touching the database, but
        ' the picture is still cleared first.
        Call ShowElectronic(myFormParameterStrA)
        TxtElectronic_SN.Focus()

    End Sub

    ''' <summary>
    ''' Leaving the serial box with text in it reloads that record. If no row matches, the fields
    ''' keep what was typed.
    ''' </summary>
    Private Sub TxtElectronic_SN_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtElectronic_SN.Leave
        If TxtElectronic_SN.Text.Length > 0 Then
            Call ShowElectronic(TxtElectronic_SN.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills every field from the Electronic row whose serial number equals SeekCode, and loads its
    ''' picture when the stored path points at an existing file.
    ''' </summary>
    Private Sub ShowElectronic(ByVal SeekCode As String)
        ' Clearing the picture first means an empty SeekCode, a missing row or a record without a
        ' picture path all leave the picture box blank, not showing the previous record's image.
        Call ClearPicture()

        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand
        Dim mDrd As OleDbDataReader

        Try
            ' Exit Sub inside Try skips the connection work entirely; the connection is not
            ' touched for an empty code.
            If SeekCode.Length = 0 Then Exit Sub

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Electronic Where Electronic_SN=? "
            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_SN", SeekCode)
                .Connection = myConn
                mDrd = .ExecuteReader()
            End With
            mDrd.Read()
            If mDrd.HasRows = True Then
                TxtElectronic_SN.Text = mDrd("Electronic_SN")
                TxtElectronic_code.Text = mDrd("Electronic_code")
                TxtElectronic_part.Text = mDrd("Electronic_part")
                TxtElectronic_brandcode.Text = mDrd("Electronic_brandcode")
                TxtElectronic_brand.Text = mDrd("Electronic_brand")
                TxtElectronic_model.Text = mDrd("Electronic_model")
                TxtElectronic_color.Text = mDrd("Electronic_color")
                TxtElectronic_other.Text = mDrd("Electronic_other")

                ' The stored status character is converted to a number and one is subtracted to
                ' get the list index. For example, a stored "2" selects index 1, the second entry.
                ComboElectronic_status.SelectedIndex = mDrd("Electronic_status") - 1
                TxtComments.Text = mDrd("Comments")
                TxtRefproduct.Text = mDrd("Refproduct")
                ' Arcardtype and stock are set by Text with the single stored character, not by
                ' index as status is.
                ComboArcardtype.Text = mDrd("Arcardtype")

                TxtElectronic_cost.Value = mDrd("Electronic_cost")
                TxtElectronic_price.Value = mDrd("Electronic_price")
                ComboElectronic_stock.Text = mDrd("Electronic_stock")
                TxtElectronic_locationcode.Text = mDrd("Electronic_locationcode")
                TxtElectronic_locationdes.Text = mDrd("Electronic_locationdes")
                TxtElectronic_pictpath.Text = mDrd("Electronic_pictpath")

                ' An empty path leaves the picture cleared. A path to a file that is missing also
                ' ends with no image, because the Else branch drops any image still set.
                If TxtElectronic_pictpath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtElectronic_pictpath.Text) = True Then
                        InstallMap.Image = System.Drawing.Image.FromFile(TxtElectronic_pictpath.Text)
                    Else
                        If InstallMap.Image Is Nothing = False Then
                            InstallMap.Image.Dispose()
                            InstallMap.Image = Nothing
                        End If
                    End If
                End If
            End If
            ' On success the reader and connection are closed here. The Catch closes only the
            ' connection.
            mDrd.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Loads the current serial number's row into a DataSet and shows it through a Stimulsoft
    ''' report, writing a "P" log entry in its own transaction.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim ReportName As String
        Dim mySQL As String
        Dim myReport As New StiReport
        Dim MyTrans As OleDbTransaction

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The select is filtered to one serial number, so Order By Refproduct has at most the
            ' rows sharing that key to sort.
            mySQL = "Select * From Electronic where Electronic_SN=? Order By Refproduct"
            myDA = New OleDbDataAdapter(mySQL, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
            myDs = New DataSet
            myDA.Fill(myDs, "Electronic")

            ' An empty result stops printing with a warning before any report is loaded or logged.
            If myDs.Tables("Electronic").Rows.Count = 0 Then
                Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' The layout is picked from the Boolean that TabPage1.Focus returns. True gives
            ' Rep_Electronic.mrt; False gives the picture layout Rep_Electronicpic.mrt.
            If TabPage1.Focus Then
                ReportName = myReportPath & "\Rep_Electronic.mrt"
            Else
                ReportName = myReportPath & "\Rep_Electronicpic.mrt"
            End If

            ' The connection is reset and reopened before the logging transaction, even though
            ' Fill has already finished with it.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", MyTrans)
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(ReportName)
            ' The report is compiled before its variables are assigned, because Companyname and
            ' Printname are set on the compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            ' The DataSet is registered under its table name "Electronic", which is the name the
            ' report's data sources are matched against.
            myReport.RegData(myDs)
            myReport.Show()
            ' The "P" log entry commits only after Show returns. An exception from loading or
            ' compiling the report skips the commit, so no print is logged.
            MyTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Loads the same one-row DataSet as PrintData and opens the Stimulsoft designer on the chosen
    ''' layout, logging an "S" entry.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim ReportName As String
        Dim mySQL As String
        Dim myReport As New StiReport
        Dim MyTrans As OleDbTransaction

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Electronic where Electronic_SN=? Order By Refproduct"
            myDA = New OleDbDataAdapter(mySQL, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Electronic_SN", TxtElectronic_SN.Text)
            myDs = New DataSet
            ' Unlike PrintData, an empty result does not stop here, so the designer can be opened
            ' even when the serial number matches no row.
            myDA.Fill(myDs, "Electronic")

            If TabPage1.Focus Then
                ReportName = myReportPath & "\Rep_Electronic.mrt"
            Else
                ReportName = myReportPath & "\Rep_Electronicpic.mrt"
            End If

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("S", MyTrans)
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(ReportName)
            myReport.RegData(myDs)
            ' The report is not compiled and gets no company or user variables here; the designer
            ' works on the loaded layout and the registered data.
            myReport.Design()
            MyTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the part-code picker modally, then fills the code and part name from the
    ''' Electronic_part table for the code it left in myFormParameterStrA.
    ''' </summary>
    Private Sub BtnSeekElectronic_code_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_code.Click
        Dim f As New Frm_seekelectronicpart

        f.Location = New Point(159, 101)
        f.ShowDialog(Me)

        Call ShowElectronicpart(myFormParameterStrA)
        TxtElectronic_code.Focus()
    End Sub

    Private Sub TxtElectronic_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_code.Leave
        If TxtElectronic_code.Text.Length > 0 Then
            Call ShowElectronicpart(TxtElectronic_code.Text)
        End If
    End Sub
    ''' <summary>
    ''' Copies the code and part name from the matching Electronic_part row into the form. If
    ''' nothing matches, the typed code stays as it is.
    ''' </summary>
    Private Sub ShowElectronicpart(ByVal SeekCode As String)
        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand
        Dim mDrd As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Only the first row is read, so if several Electronic_part rows share a code, the
            ' first one the provider returns is used.
            mySQL = "Select * From Electronic_part Where Electronic_code=?"
            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_code", SeekCode)
                .Connection = myConn
                mDrd = .ExecuteReader()
            End With
            mDrd.Read()
            If mDrd.HasRows = True Then
                TxtElectronic_code.Text = mDrd("Electronic_code")
                TxtElectronic_part.Text = mDrd("Electronic_part")
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose a picture file, stores its path in the form, and previews it in the
    ''' picture box.
    ''' </summary>
    Private Sub BtnOpenMappath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenElectronic_pictpath.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' On Cancel the path box and picture are left as they were; an empty name skips loading.
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The path is saved to the text box before loading, so a file that fails to load still
        ' keeps its path for the next save.
        TxtElectronic_pictpath.Text = OpenFileDialog.FileName
        If TxtElectronic_pictpath.TextLength > 0 Then
            ' The old image is disposed before the new one is loaded. An image loaded with
            ' Image.FromFile keeps its file open until it is disposed.
            Call ClearPicture()
            Try
                InstallMap.Image = System.Drawing.Image.FromFile(TxtElectronic_pictpath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Disposes and removes the picture box image; it does nothing when no image is set, so it can
    ''' be called at any time.
    ''' </summary>
    Private Sub ClearPicture()
        If InstallMap.Image Is Nothing = False Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens the brand picker modally, then looks up the brand for the code it left in
    ''' myFormParameterStrA and returns focus to the brand code box.
    ''' </summary>
    Private Sub BtnSeekElectronic_brandcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_brandcode.Click
        Dim f As New Frm_seekelectronicbrand

        f.Location = New Point(159, 101)
        f.ShowDialog(Me)

        Call ShowElectronic_brand(myFormParameterStrA)
        TxtElectronic_brandcode.Focus()
    End Sub

    Private Sub TxtElectronic_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_brandcode.Leave
        If TxtElectronic_brandcode.Text.Length > 0 Then
            Call ShowElectronic_brand(TxtElectronic_brandcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the brand code and brand name from the matching Electronic_brand row. An empty code or
    ''' no match leaves the fields unchanged.
    ''' </summary>
    Private Sub ShowElectronic_brand(ByVal SeekCode As String)
        Dim mySQL As String
        Dim ExecuteCmd As New OleDbCommand
        Dim mDrd As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySQL = "Select * From Electronic_brand Where Electronic_brandcode=?"
            With ExecuteCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.AddWithValue("@Electronic_brandcode", SeekCode)
                .Connection = myConn
                mDrd = .ExecuteReader()
            End With
            mDrd.Read()
            If mDrd.HasRows = True Then
                TxtElectronic_brandcode.Text = mDrd("Electronic_brandcode")
                TxtElectronic_brand.Text = mDrd("Electronic_brand")
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the location picker modally, then passes myFormParameterStrA to ShowLocationcode and
    ''' focuses the location code box.
    ''' </summary>
    Private Sub BtnSeekElectronic_locationcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_locationcode.Click
        Dim f As New Frm_seeklocationcode

        f.Location = New Point(159, 101)
        f.ShowDialog(Me)

        Call ShowLocationcode(myFormParameterStrA)
        TxtElectronic_locationcode.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the location code box with text in it runs the same lookup with the typed code.
    ''' </summary>
    Private Sub TxtElectronic_locationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_locationcode.Leave
        If TxtElectronic_locationcode.Text.Length > 0 Then
            Call ShowLocationcode(TxtElectronic_locationcode.Text)
        End If
    End Sub
End Class
