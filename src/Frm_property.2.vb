' Loads property records into this form and handles its lookups, printing and report design.
' ShowProperty copies one Property row into the text boxes and the picture box. Each seek button
' opens a lookup dialog and then passes myFormParameterStrA to a Show routine, which copies the
' matched code and its description back into the form; leaving a code box runs the same routine
' with the typed text. Every query routine resets and reopens the shared myConn first and closes
' it afterwards. PrintData and DesignReport read the current PropertyID, log the action through
' SaveLog inside a transaction, and open a Stimulsoft report template.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

#Region "Shared Function"

    ''' <summary>
    ''' Loads the Property row whose PropertyID equals SeekCode. The picture is cleared first, so an
    ''' empty SeekCode, or a record with no usable picture path, leaves the box empty. When no row
    ''' matches, the text fields keep what they showed before.
    ''' </summary>
    Private Sub ShowProperty(ByVal SeekCode As String)
        Call ClearPicture()
        Dim myCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim myReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                ' ConnectionString can only be changed while the connection is closed, so the
                ' shared connection is closed first if an earlier routine left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the name passed to AddWithValue is only a
            ' label; the order of Parameters must follow the placeholders.
            strSQL = "Select * From Property Where PropertyID=? "

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Parameters.AddWithValue("@PropertyID", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader()
            End With

            ' Only the first matching row is read, and HasRows then tells whether there was one.
            myReader.Read()

            If myReader.HasRows Then
                TxtPropertyID.Text = myReader.Item("PropertyID")
                TxtProperty_code.Text = myReader.Item("Property_code")
                TxtProperty_part.Text = myReader.Item("Property_part")
                TxtLanddes1.Text = myReader.Item("Landdes1")
                TxtLanddes2.Text = myReader.Item("Landdes2")
                TxtLanddes3.Text = myReader.Item("Landdes3")
                TxtLanddes4.Text = myReader.Item("Landdes4")
                TxtLanddes5.Text = myReader.Item("Landdes5")

                TxtLandzone.Text = myReader.Item("Landzone")
                TxtLanddes.Text = myReader.Item("Landdes")

                TxtOwncode.Text = myReader.Item("Owncode")
                TxtOwntitle.Text = myReader.Item("Owntitle")
                TxtOwnname.Text = myReader.Item("Ownname")
                TxtOwnaddr1.Text = myReader.Item("Ownaddr1")
                TxtOwnaddr2.Text = myReader.Item("Ownaddr2")
                TxtOwntel.Text = myReader.Item("Owntel")

                TxtComments.Text = myReader.Item("Comments")
                TxtRefproduct.Text = myReader.Item("Refproduct")
                ComboArcardtype.Text = myReader.Item("Arcardtype")

                TxtProperty_cost.Value = myReader.Item("Property_cost")
                TxtProperty_price.Value = myReader.Item("Property_price")
                ComboProperty_stock.Text = myReader.Item("Property_stock")

                TxtProperty_pictpath.Text = myReader.Item("Property_pictpath")

                ' Image.FromFile runs only when the stored path is non-empty and the file exists;
                ' a missing file leaves the box empty instead of raising an error.
                If TxtProperty_pictpath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtProperty_pictpath.Text) Then
                        InstallMap.Image = System.Drawing.Image.FromFile(TxtProperty_pictpath.Text)
                    Else
                        If InstallMap.Image IsNot Nothing Then
                            InstallMap.Image.Dispose()
                            InstallMap.Image = Nothing
                        End If
                    End If
                End If

            End If

            myReader.Close()
            myConn.Close()
        Catch ex As System.Exception
            ' Any exception from opening, querying or filling the fields is shown with its
            ' message, and the shared connection is closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Printing"

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Prints the property whose key is in TxtPropertyID and does nothing when mCanprint is False.
    ''' If the query returns no rows, it stops with a warning before any log entry is written.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then
            Exit Sub
        End If

        Dim report As New Stimulsoft.Report.StiReport
        Dim DtsourceReport As System.Data.DataSet
        Dim sqlstring As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim reportpath As String
        Dim myTransaction As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The data comes from the stored record for TxtPropertyID, so unsaved edits in the
            ' other fields do not appear in the report.
            sqlstring = "Select * From Property where PropertyID=? Order By Refproduct"
            adapter = New OleDb.OleDbDataAdapter(sqlstring, myConn)
            adapter.SelectCommand.Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)

            DtsourceReport = New DataSet()
            ' The table is named Property so that the row count check below can find it by that
            ' name, and the report receives it under that name.
            adapter.Fill(DtsourceReport, "Property")

            If DtsourceReport.Tables("Property").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' When TabPage1.Focus returns True the template Rep_Property.mrt is used, otherwise
            ' Rep_Propertypic.mrt, both taken from myReportPath.
            If TabPage1.Focus Then
                reportpath = myReportPath & "\Rep_Property.mrt"
            Else
                reportpath = myReportPath & "\Rep_Propertypic.mrt"
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The log entry that SaveLog writes with code P is committed only after the report has
            ' loaded, compiled and been shown. Any exception on the way skips Commit, and the
            ' Finally block closes the connection, which rolls back the pending transaction.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", myTransaction)

            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(reportpath)
            report.Compile()
            ' Companyname and Printname are set after Compile, on the compiled report; RegData
            ' then hands the report the filled DataSet.
            report.Item("Companyname") = myCompanyName
            report.Item("Printname") = myUserName
            report.RegData(DtsourceReport)
            report.Show()
            myTransaction.Commit()
            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub

#End Region
#Region "Report Design"

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer, gated by mCandesign, and logs with code
    ''' S. Unlike PrintData it has no empty-result check, so the designer opens even when no
    ''' Property row matches. The report is also neither compiled nor given Companyname and
    ''' Printname here.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If

        Dim report As New Stimulsoft.Report.StiReport
        Dim DtsourceReport As System.Data.DataSet
        Dim sqlstring As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim reportpath As String
        Dim myTransaction As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sqlstring = "Select * From Property where PropertyID=? Order By Refproduct"
            adapter = New OleDb.OleDbDataAdapter(sqlstring, myConn)
            adapter.SelectCommand.Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)

            DtsourceReport = New DataSet()
            adapter.Fill(DtsourceReport, "Property")

            If TabPage1.Focus Then
                reportpath = myReportPath & "\Rep_Property.mrt"
            Else
                reportpath = myReportPath & "\Rep_Propertypic.mrt"
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("S", myTransaction)

            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(reportpath)
            report.RegData(DtsourceReport)
            report.Design()
            ' Commit runs only when Design returns without an exception; otherwise the Finally
            ' block closes the connection with the log entry uncommitted.
            myTransaction.Commit()
            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub

#End Region

#Region "Unit"

#Region "Unit property"

    ''' <summary>
    ''' Opens the lookup dialog modally at a fixed position, then looks up whatever
    ''' myFormParameterStrA holds afterwards. If that value is empty, ShowPropertypart returns
    ''' without changing the fields.
    ''' </summary>
    Private Sub BtnSeekProperty_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekProperty_code.Click
        Dim frm = New Frm_seekpropertypart()
        frm.Location = New System.Drawing.Point(159, 101)
        frm.ShowDialog(CType(Me, IWin32Window))
        Call ShowPropertypart(myFormParameterStrA)
        TxtProperty_code.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the box looks up the typed code too. On a match the text is replaced by the stored
    ''' Property_code and Property_part is filled; on no match the typed text stays.
    ''' </summary>
    Private Sub TxtProperty_code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProperty_code.Leave
        If TxtProperty_code.Text.Length > 0 Then
            Call ShowPropertypart(TxtProperty_code.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the code and part fields from the Property_part row with the given Property_code; when
    ''' several rows match, the first one is used.
    ''' </summary>
    Private Sub ShowPropertypart(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim myReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Property_part Where Property_code=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Parameters.AddWithValue("@Property_code", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader()
            End With

            myReader.Read()

            If myReader.HasRows Then
                TxtProperty_code.Text = myReader.Item("Property_code")
                TxtProperty_part.Text = myReader.Item("Property_part")
            End If

            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Pictures"

    ''' <summary>
    ''' Stores the chosen file path in TxtProperty_pictpath and loads that file into InstallMap. The
    ''' old image is disposed before the new one loads, so if loading fails the path stays in the
    ''' text box and the box stays empty.
    ''' </summary>
    Private Sub BtnOpenMappath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenElectronic_pictpath.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' On Cancel the path field and picture are left as they were.
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        TxtProperty_pictpath.Text = OpenFileDialog.FileName
        If TxtProperty_pictpath.TextLength > 0 Then
            ClearPicture()
            Try
                InstallMap.Image = System.Drawing.Image.FromFile(TxtProperty_pictpath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Disposes the current image before detaching it, releasing the bitmap and the file that
    ''' Image.FromFile keeps open. It does nothing when no image is shown.
    ''' </summary>
    Private Sub ClearPicture()
        If InstallMap.Image IsNot Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
    End Sub

#End Region

#Region "Landzone"
    ''' <summary>
    ''' Same lookup flow as the part seek: after the landzone dialog closes, ShowLandzone runs with
    ''' myFormParameterStrA and focus returns to TxtLandzone.
    ''' </summary>
    Private Sub BtnSeekLandzone_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekLandzone.Click
        Dim frm = New Frm_seeklandzone()
        frm.Location = New System.Drawing.Point(159, 101)
        frm.ShowDialog(CType(Me, IWin32Window))
        Call ShowLandzone(myFormParameterStrA)
        TxtLandzone.Focus()
    End Sub

    Private Sub TxtLandzone_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLandzone.Leave
        If TxtLandzone.Text.Length > 0 Then
            Call ShowLandzone(TxtLandzone.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills TxtLandzone and TxtLanddes from the Landzone row whose key matches SeekCode; no match
    ''' leaves both as they were.
    ''' </summary>
    Private Sub ShowLandzone(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim myReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Landzone Where Landzone=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Parameters.AddWithValue("@Landzone", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader()
            End With

            myReader.Read()

            If myReader.HasRows Then
                TxtLandzone.Text = myReader.Item("Landzone")
                TxtLanddes.Text = myReader.Item("Landdes")
            End If

            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Owner Libility"
    ''' <summary>
    ''' The owner lookup uses the Arhistory dialog, and ShowOwncode matches the chosen value against
    ''' IDCard.
    ''' </summary>
    Private Sub BtnSeekOwncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOwncode.Click
        Dim frm = New Frm_seekarhistory()

        frm.Location = New System.Drawing.Point(159, 101)
        frm.ShowDialog(CType(Me, IWin32Window))
        Call ShowOwncode(myFormParameterStrA)
        TxtOwncode.Focus()
    End Sub


    Private Sub TxtOwncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOwncode.Leave
        If TxtOwncode.Text.Length > 0 Then
            Call ShowOwncode(TxtOwncode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the form's Own fields from the Arhistory columns IDCard, Artitle, Arname, Araddr1,
    ''' Araddr2 and Artel, in that order.
    ''' </summary>
    Private Sub ShowOwncode(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim myReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Arhistory Where IDCard=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Parameters.AddWithValue("@IDCard", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader()
            End With

            myReader.Read()

            If myReader.HasRows Then
                TxtOwncode.Text = myReader.Item("IDCard")
                TxtOwntitle.Text = myReader.Item("Artitle")
                TxtOwnname.Text = myReader.Item("Arname")
                TxtOwnaddr1.Text = myReader.Item("Araddr1")
                TxtOwnaddr2.Text = myReader.Item("Araddr2")
                TxtOwntel.Text = myReader.Item("Artel")

            End If

            myReader.Close()
            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Refproduct"

    ''' <summary>
    ''' The first character of ComboArcardtype picks the dialog. A type text starting with 2 opens
    ''' Frm_seekloancard, while any other text, including an empty one, opens Frm_seekarcard.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        If Mid(ComboArcardtype.Text, 1, 1) = "2" Then

            Dim frm = New Frm_seekloancard()
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(CType(Me, IWin32Window))
            Call ShowArcard(myFormParameterStrA)
        Else
            Dim frm = New Frm_seekarcard()
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(CType(Me, IWin32Window))
            Call ShowArcard(myFormParameterStrA)
        End If

        TxtRefproduct.Focus()
    End Sub

    ''' <summary>
    ''' Copies only Contractno back into TxtRefproduct. The table is chosen again from
    ''' ComboArcardtype, so it matches the dialog just shown as long as the type has not changed in
    ''' between.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim myReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' A type starting with 2 searches Loancardhead, anything else searches Arcardhead;
            ' both tables are matched on Contractno.
            If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
                strSQL = "Select * From Loancardhead Where Contractno=?"
            Else
                strSQL = "Select * From Arcardhead Where Contractno=?"
            End If

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Parameters.AddWithValue("@Contractno", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader()
            End With

            myReader.Read()

            If myReader.HasRows Then
                TxtRefproduct.Text = myReader.Item("Contractno")

            End If

            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Closes the form directly, without a prompt.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


#End Region

End Class
