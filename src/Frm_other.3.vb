' Maintains records of the Other table from a data-entry form, using OleDb commands on the shared
' connection myConn. AddData, EditData and DeleteData each check a permission flag, require an
' OtherID and ask for confirmation before writing. Each write runs inside a ReadCommitted
' transaction together with a SaveLog call, and the transaction commits only after both succeed.
' ShowOther and the smaller lookup routines read single rows back into the controls, driven by
' seek dialogs or by leaving a code box. PrintData and DesignReport load the current record into a
' Stimulsoft report, and both log through SaveLog as well.
Imports System
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing
Imports System.Math


Imports System.IO
Imports Microsoft.VisualBasic

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Dialogs

Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

#Region "Insert"
    ''' <summary>
    ''' Inserts the form's current values as a new Other row. The mCanadd gate, the empty-ID check
    ''' and the Yes/No prompt all exit before any connection is opened.
    ''' </summary>
    Private Sub AddData()
        Dim SQLStrTrans As OleDbTransaction
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String

        If mCanadd = False Then
            Exit Sub
        End If

        ' Only the OtherID box is checked for content; every other field is sent as it stands,
        ' even when empty.
        If TxtOtherID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการรหัสหลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                ' Every routine here closes myConn if it is open, resets its connection string and
                ' reopens it, so each one starts on a fresh connection whatever the previous
                ' routine left behind.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' SaveLog runs inside this transaction as well, so the new row and its log entry are
            ' committed or rolled back together.
            SQLStrTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SQLstr = "Insert Into Other(OtherID,Other_code,Other_part,Other_brandcode,Other_brand,"
            SQLstr = SQLstr & " Otherdes1,Otherdes2,Otherdes3,Otherdes4,Otherdes5,Other_status,"
            SQLstr = SQLstr & " Comments,Refproduct,Arcardtype,Other_cost,Other_price,Other_count,Stocktype,"
            SQLstr = SQLstr & " Stockremain,Other_SN,Other_stock,Other_locationcode,Other_locationdes,Other_pictpath )"
            ' OleDb binds the ? markers by position, not by name. The AddWithValue calls below
            ' must follow the column list exactly (24 columns, 24 markers), and the "@" names only
            ' act as labels.
            SQLstr = SQLstr & " Values (?,?,?,?,?,"
            SQLstr = SQLstr & "?,?,?,?,?,?,"
            SQLstr = SQLstr & "?,?,?,?,?,?,?,"
            SQLstr = SQLstr & "?,?,?,?,?,?)"

            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Transaction = SQLStrTrans
                .Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
                .Parameters.AddWithValue("@Other_code", TxtOther_code.Text)
                .Parameters.AddWithValue("@Other_part", TxtOther_part.Text)
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Parameters.AddWithValue("@Other_brand", TxtOther_brand.Text)
                .Parameters.AddWithValue("@Otherdes1", TxtOtherdes1.Text)
                .Parameters.AddWithValue("@Otherdes2", TxtOtherdes2.Text)
                .Parameters.AddWithValue("@Otherdes3", TxtOtherdes3.Text)
                .Parameters.AddWithValue("@Otherdes4", TxtOtherdes4.Text)
                .Parameters.AddWithValue("@Otherdes5", TxtOtherdes5.Text)
                ' Only the first character of the combo text is stored. For example, an item text
                ' of "1 ..." saves "1", which ShowOther later turns back into SelectedIndex 0.
                .Parameters.AddWithValue("@Other_status", Mid(ComboOther_status.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                ' Cost, price and stock remaining are passed as the editors' Value, while
                ' Other_count is passed as raw text.
                .Parameters.AddWithValue("@Other_cost", TxtOther_cost.Value)
                .Parameters.AddWithValue("@Other_price", TxtOther_price.Value)
                .Parameters.AddWithValue("@Other_count", TxtOther_count.Text)
                .Parameters.AddWithValue("@Stocktype", Mid(ComboStocktype.Text, 1, 1))
                .Parameters.AddWithValue("@Stockremain", TxtStockremain.Value)
                .Parameters.AddWithValue("@Other_SN", TxtOther_SN.Text)
                .Parameters.AddWithValue("@Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Other_locationcode", TxtOther_locationcode.Text)
                .Parameters.AddWithValue("@Other_locationdes", TxtOther_locationdes.Text)
                .Parameters.AddWithValue("@Other_pictpath", TxtOther_pictpath.Text)
                .ExecuteNonQuery()
            End With

            ' SaveLog receives the open transaction with the code "A". An exception raised before
            ' Commit goes to the Catch, which rolls back the insert as well.
            SaveLog("A", SQLStrTrans)

            SQLStrTrans.Commit()

            ' The form is cleared after a save only when myClearText is "Y"; otherwise the saved
            ' values stay on screen.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' If the failure happened before BeginTransaction, SQLStrTrans is still Nothing; the
            ' empty inner Catch absorbs any error from Rollback so that only the first message is
            ' shown.
            Try
                SQLStrTrans.Rollback()
            Catch
            End Try
        Finally
            ' The Finally block closes the connection on success, on failure, and after the early
            ' exits inside the Try.
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Edit"
    ''' <summary>
    ''' Updates the Other row whose OtherID matches the ID box, using the same gates and transaction
    ''' pattern as AddData, with log code "E". An ID that matches no row updates nothing, and no
    ''' error is raised for that here.
    ''' </summary>
    Private Sub EditData()
        Dim SQLStrTrans As OleDbTransaction
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String

        If mCanedit = False Then
            Exit Sub
        End If

        If TxtOtherID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสหลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQLStrTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SQLstr = "Update Other Set "

            SQLstr = SQLstr & "Other_code=?,"
            SQLstr = SQLstr & "Other_part=?,"
            SQLstr = SQLstr & "Other_brandcode=?,"
            SQLstr = SQLstr & "Other_brand=?,"

            SQLstr = SQLstr & "Otherdes1=?,"
            SQLstr = SQLstr & "Otherdes2=?,"
            SQLstr = SQLstr & "Otherdes3=?,"
            SQLstr = SQLstr & "Otherdes4=?,"
            SQLstr = SQLstr & "Otherdes5=?,"
            SQLstr = SQLstr & "Other_status=?,"
            SQLstr = SQLstr & "Comments=?,"
            SQLstr = SQLstr & "Refproduct=?,"
            SQLstr = SQLstr & "Arcardtype=?,"
            SQLstr = SQLstr & "Other_cost=?,"
            SQLstr = SQLstr & "Other_price=?,"
            SQLstr = SQLstr & "Other_count=?,"

            SQLstr = SQLstr & "Stocktype=?,"
            SQLstr = SQLstr & "Stockremain=?,"
            SQLstr = SQLstr & "Other_SN=?,"
            SQLstr = SQLstr & "Other_stock=?,"
            SQLstr = SQLstr & "Other_locationcode=?,"
            SQLstr = SQLstr & "Other_locationdes=?,"

            SQLstr = SQLstr & "Other_pictpath=? "

            ' The key is the last marker, so its parameter must be added last, after the 23 SET
            ' values.
            SQLstr = SQLstr & " Where OtherID=?"

            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Transaction = SQLStrTrans
                .Parameters.AddWithValue("@Other_code", TxtOther_code.Text)
                .Parameters.AddWithValue("@Other_part", TxtOther_part.Text)
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Parameters.AddWithValue("@Other_brand", TxtOther_brand.Text)
                .Parameters.AddWithValue("@Otherdes1", TxtOtherdes1.Text)
                .Parameters.AddWithValue("@Otherdes2", TxtOtherdes2.Text)
                .Parameters.AddWithValue("@Otherdes3", TxtOtherdes3.Text)
                .Parameters.AddWithValue("@Otherdes4", TxtOtherdes4.Text)
                .Parameters.AddWithValue("@Otherdes5", TxtOtherdes5.Text)
                .Parameters.AddWithValue("@Other_status", Mid(ComboOther_status.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Other_cost", TxtOther_cost.Value)
                .Parameters.AddWithValue("@Other_price", TxtOther_price.Value)
                .Parameters.AddWithValue("@Other_count", TxtOther_count.Text)
                .Parameters.AddWithValue("@Stocktype", Mid(ComboStocktype.Text, 1, 1))
                .Parameters.AddWithValue("@Stockremain", TxtStockremain.Value)
                .Parameters.AddWithValue("@Other_SN", TxtOther_SN.Text)
                .Parameters.AddWithValue("@Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Other_locationcode", TxtOther_locationcode.Text)
                .Parameters.AddWithValue("@Other_locationdes", TxtOther_locationdes.Text)
                .Parameters.AddWithValue("@Other_pictpath", TxtOther_pictpath.Text)
                ' OtherID goes last to line up with the trailing Where marker; moving it earlier
                ' would shift every value into the wrong column.
                .Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
                .ExecuteNonQuery()
            End With

            SaveLog("E", SQLStrTrans)

            SQLStrTrans.Commit()

            ' As with insert, the form is cleared only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                SQLStrTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Delete"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the Other row for the current ID. It first checks that the row exists, then deletes
    ''' it and logs "D" in one transaction, and always clears the form on success.
    ''' </summary>
    Private Sub DeleteData()
        Dim SQLStrTrans As OleDbTransaction
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String
        Dim SQLstrRead As OleDbDataReader

        If mCandelete = False Then
            Exit Sub
        End If

        If TxtOtherID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสหลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check runs outside any transaction; the transaction is begun only
            ' after the reader is closed.
            SQLstr = "Select * From Other  Where OtherID=? "
            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
                SQLstrRead = .ExecuteReader()
            End With
            ' HasRows reports whether the query returned any row. When none is found, a warning is
            ' shown and Exit Sub still runs the Finally block, which closes the connection.
            SQLstrRead.Read()
            If SQLstrRead.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            SQLstrRead.Close()
            SQLStrTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            SQLstr = "Delete From Other "
            SQLstr = SQLstr & "Where OtherID=? "
            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Transaction = SQLStrTrans
                ' The same command object already holds the @OtherID parameter from the select.
                ' Clearing it keeps exactly one value for the single Where marker.
                .Parameters.Clear()
                .Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
                .ExecuteNonQuery()
            End With

            SaveLog("D", SQLStrTrans)

            SQLStrTrans.Commit()

            ' Unlike add and edit, a successful delete always clears the form, whatever
            ' myClearText says.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                SQLStrTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "การค้นหา"

    ''' <summary>
    ''' Opens the record search dialog modally. After it closes, the code loads whatever code
    ''' myFormParameterStrA then holds and returns focus to the ID box.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOtherID.Click
        'ค้นหาข้อมูล
        Dim SeekForm As New Frm_seekother
        SeekForm.Location = New Point(159, 101)
        SeekForm.ShowDialog(Me)
        ' If myFormParameterStrA is empty, ShowOther still clears the picture first and then exits
        ' without a query, so the other fields keep their values.
        ShowOther(myFormParameterStrA)
        Me.TxtOtherID.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the ID box with text in it reloads the whole record for that ID. When no row
    ''' matches, the typed ID and the other fields are left unchanged.
    ''' </summary>
    Private Sub TxtOtherID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOtherID.Leave
        If TxtOtherID.Text.Length > 0 Then ShowOther(TxtOtherID.Text)
    End Sub
#End Region

#Region "Show"
    ''' <summary>
    ''' Fills every control from the Other row matching SeekCode. The picture is always cleared
    ''' first, and the values are written back only when a row is found.
    ''' </summary>
    Private Sub ShowOther(ByVal SeekCode As String)
        ClearPicture()
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String
        Dim SQLstrRead As OleDbDataReader
        Try
            ' This check comes after ClearPicture, so an empty code still removes the current
            ' picture.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQLstr = "Select * From Other Where OtherID=? "
            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Parameters.AddWithValue("@OtherID", SeekCode)
                SQLstrRead = .ExecuteReader()
            End With
            SQLstrRead.Read()
            If SQLstrRead.HasRows Then

                ' Each column is assigned straight to a control. A DBNull value fails the
                ' conversion and jumps to the Catch, leaving the fields before it already filled.
                TxtOtherID.Text = SQLstrRead("OtherID")
                TxtOther_code.Text = SQLstrRead("Other_code")
                TxtOther_part.Text = SQLstrRead("Other_part")
                TxtOther_brandcode.Text = SQLstrRead("Other_brandcode")
                TxtOther_brand.Text = SQLstrRead("Other_brand")

                TxtOtherdes1.Text = SQLstrRead("Otherdes1")
                TxtOtherdes2.Text = SQLstrRead("Otherdes2")
                TxtOtherdes3.Text = SQLstrRead("Otherdes3")
                TxtOtherdes4.Text = SQLstrRead("Otherdes4")
                TxtOtherdes5.Text = SQLstrRead("Otherdes5")

                ' Status and stock type are stored as a single digit and shown by position. For
                ' example, a stored "2" gives 2 - 1 = SelectedIndex 1, the second item. The arcard
                ' type and stock fields instead set the combo Text directly.
                ComboOther_status.SelectedIndex = SQLstrRead("Other_status") - 1
                TxtComments.Text = SQLstrRead("Comments")
                TxtRefproduct.Text = SQLstrRead("Refproduct")
                ComboArcardtype.Text = SQLstrRead("Arcardtype")
                TxtOther_cost.Value = SQLstrRead("Other_cost")
                TxtOther_price.Value = SQLstrRead("Other_price")
                TxtOther_count.Text = SQLstrRead("Other_count")

                ComboStocktype.SelectedIndex = SQLstrRead("Stocktype") - 1
                TxtStockremain.Value = SQLstrRead("Stockremain")
                TxtOther_SN.Text = SQLstrRead("Other_SN")
                ComboOther_stock.Text = SQLstrRead("Other_stock")
                TxtOther_locationcode.Text = SQLstrRead("Other_locationcode")
                TxtOther_locationdes.Text = SQLstrRead("Other_locationdes")

                TxtOther_pictpath.Text = SQLstrRead("Other_pictpath")
                ' A picture is loaded only when the path is non-empty and the file exists. If the
                ' file is missing, any image still shown is disposed, so no stale picture remains.
                If TxtOther_pictpath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtOther_pictpath.Text) Then
                        ' Image.FromFile keeps the file open until the image is disposed, which is
                        ' why ClearPicture disposes the old image before a new one is assigned.
                        InstallMap.Image = System.Drawing.Image.FromFile(TxtOther_pictpath.Text)
                    Else
                        If InstallMap.Image Is Nothing = False Then
                            InstallMap.Image.Dispose()
                            InstallMap.Image = Nothing
                        End If
                    End If
                End If

            End If
            SQLstrRead.Close()
            myConn.Close()
        Catch ex As Exception
            ' On failure the reader is not closed here, but the connection is, and the controls
            ' keep whatever was assigned before the error.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Print"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Builds a dataset holding the current record, chooses a report layout by tab, logs "P" in a
    ''' transaction, then compiles and shows the report. It returns without doing anything when
    ''' mCanprint is False.
    ''' </summary>
    Private Sub PrintData()
        Dim SQLStrTrans As OleDbTransaction
        Dim SQLstr As String
        Dim DataAdapter As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReportFileName As String

        Dim mStiReport As StiReport

        If mCanprint = False Then
            Exit Sub
        End If
        mStiReport = New StiReport
        Try

            ' The wait cursor is reset in Finally, including on the no-data exit below.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The filter is on the single OtherID, so the Order By has at most one key value's
            ' rows to sort.
            SQLstr = "Select * From Other where OtherID=? Order By Refproduct"

            DataAdapter = New OleDbDataAdapter(SQLstr, myConn)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
            mDs = New DataSet

            DataAdapter.Fill(mDs, "Other")
            ' When the ID matches no row, the user is warned and no log entry is written, because
            ' the transaction has not been begun yet.
            If mDs.Tables("Other").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' Focus() tries to move input focus to TabPage1 and returns whether it succeeded. On
            ' success the Rep_Other layout is used, otherwise Rep_Otherpic.
            If TabPage1.Focus = True Then
                mReportFileName = myReportPath & "\Rep_Other.mrt"
            Else
                mReportFileName = myReportPath & "\Rep_Otherpic.mrt"
            End If

            ' Fill has already finished with the connection. Reopening it here gives the logging
            ' transaction a fresh connection, while the report works from the filled dataset.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQLStrTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The log entry is committed only after Show returns. An exception while loading,
            ' compiling or showing the report skips Commit, and no rollback is called here.
            SaveLog("P", SQLStrTrans)

            mStiReport.ScriptLanguage = StiReportLanguageType.VB
            mStiReport.Load(mReportFileName)
            mStiReport.Compile()

            ' The company and user values are assigned after Compile, onto the compiled report's
            ' items of those names.
            mStiReport.Item("Companyname") = myCompanyName
            mStiReport.Item("Printname") = myUserName

            ' Register DataSet
            mStiReport.RegData(mDs)
            ' Show Report
            mStiReport.Show()

            SQLStrTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' This resets the cursor and closes the connection on every path; the Close above on
            ' the success path is followed by this second Close.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Design"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the report designer for the current record's layout. It follows the PrintData steps
    ''' but logs "S", skips the empty-data check and does not compile the report.
    ''' </summary>
    Private Sub DesignReport()
        Dim SQLStrTrans As OleDbTransaction
        Dim SQLstr As String
        Dim DataAdapter As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReportFileName As String

        Dim mStiReport As StiReport

        If mCandesign = False Then
            Exit Sub
        End If
        mStiReport = New StiReport

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQLstr = "Select * From Other where OtherID=? Order By Refproduct"

            DataAdapter = New OleDbDataAdapter(SQLstr, myConn)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
            mDs = New DataSet

            ' With no matching row the dataset table is empty, but the designer still opens with
            ' the registered data.
            DataAdapter.Fill(mDs, "Other")

            ' The layout file is chosen by the same Focus() test as in PrintData.
            If TabPage1.Focus = True Then
                mReportFileName = myReportPath & "\Rep_Other.mrt"
            Else
                mReportFileName = myReportPath & "\Rep_Otherpic.mrt"
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQLStrTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("S", SQLStrTrans)
            mStiReport.ScriptLanguage = StiReportLanguageType.VB
            mStiReport.Load(mReportFileName)

            ' Register DataSet
            mStiReport.RegData(mDs)

            ' Show Design
            mStiReport.Design()

            ' Commit happens only after Design returns, so the log entry is written only if the
            ' designer call completes without an exception.
            SQLStrTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Other_part"
    ''' <summary>
    ''' Opens the part search dialog, then fills the part code and name from myFormParameterStrA and
    ''' returns focus to the code box.
    ''' </summary>
    Private Sub BtnSeekOther_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_code.Click
        'ค้นหาข้อมูล
        Dim SeekForm As New Frm_seekotherpart
        SeekForm.Location = New Point(159, 101)
        SeekForm.ShowDialog(Me)
        ShowOtherpart(myFormParameterStrA)
        Me.TxtOther_code.Focus()
    End Sub

    ''' <summary>
    ''' Leaving a non-empty code box looks up its part name. An unknown code leaves both boxes as
    ''' they are.
    ''' </summary>
    Private Sub TxtOther_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_code.Leave
        If TxtOther_code.Text.Length > 0 Then ShowOtherpart(TxtOther_code.Text)
    End Sub

    ''' <summary>
    ''' Reads one Other_part row by code and copies only its code and name into the form. It does
    ''' not touch the picture or any other field.
    ''' </summary>
    Private Sub ShowOtherpart(ByVal SeekCode As String)
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String
        Dim SQLstrRead As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQLstr = "Select * From Other_part Where Other_code=?"
            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Parameters.AddWithValue("@Other_code", SeekCode)
                SQLstrRead = .ExecuteReader()
            End With
            SQLstrRead.Read()
            ' When no row matches, nothing is changed; the reader is left to be released by
            ' closing the connection.
            If SQLstrRead.HasRows Then
                TxtOther_code.Text = SQLstrRead("Other_code")
                TxtOther_part.Text = SQLstrRead("Other_part")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "image"
    ''' <summary>
    ''' Lets the user pick an image file, stores its path in TxtOther_pictpath and previews it in
    ''' InstallMap. The path is saved by the next add or edit.
    ''' </summary>
    Private Sub BtnOpenMappath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenElectronic_pictpath.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        ' Filter index 1 selects the first filter pair, so the dialog opens on Jpg files.
        OpenFileDialog.FilterIndex = 1
        ' On Cancel the path box and picture are left as they were. An empty name skips loading
        ' below.
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TxtOther_pictpath.Text = (OpenFileDialog.FileName)

        ' The old image is disposed before loading. If the load fails, the picture stays empty
        ' while the path box keeps the new file name.
        If TxtOther_pictpath.TextLength > 0 Then
            ClearPicture()
            Try
                InstallMap.Image = System.Drawing.Image.FromFile(TxtOther_pictpath.Text)
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Disposes the shown image so its file is released, then clears the reference. This is safe to
    ''' call when no image is set.
    ''' </summary>
    Private Sub ClearPicture()
        If Not InstallMap.Image Is Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
    End Sub
#End Region

#Region "Other_brand"
    ''' <summary>
    ''' Opens the brand search dialog, then fills the brand code and name from myFormParameterStrA
    ''' and returns focus to the brand code box.
    ''' </summary>
    Private Sub BtnSeekOther_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_brandcode.Click
        'ค้นหาข้อมูล
        Dim SeekForm As New Frm_seekotherbrand
        SeekForm.Location = New Point(159, 101)
        SeekForm.ShowDialog(Me)
        ShowOther_brand(myFormParameterStrA)
        Me.TxtOther_brandcode.Focus()
    End Sub

    ''' <summary>
    ''' Leaving a non-empty brand code box looks up the brand name for that code.
    ''' </summary>
    Private Sub TxtOther_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_brandcode.Leave
        If TxtOther_brandcode.Text.Length > 0 Then ShowOther_brand(TxtOther_brandcode.Text)
    End Sub

    ''' <summary>
    ''' Reads one Other_brand row by code and copies only its code and name into the form, using the
    ''' same connection pattern as ShowOtherpart.
    ''' </summary>
    Private Sub ShowOther_brand(ByVal SeekCode As String)
        Dim SQLStrCmd As New OleDbCommand
        Dim SQLstr As String
        Dim SQLstrRead As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQLstr = "Select * From Other_brand Where Other_brandcode=?"
            With SQLStrCmd
                .CommandType = CommandType.Text
                .CommandText = SQLstr
                .Connection = myConn
                .Parameters.AddWithValue("@Other_brandcode", SeekCode)
                SQLstrRead = .ExecuteReader()
            End With
            SQLstrRead.Read()
            ' An unknown brand code changes nothing on the form.
            If SQLstrRead.HasRows Then
                TxtOther_brandcode.Text = SQLstrRead("Other_brandcode")
                TxtOther_brand.Text = SQLstrRead("Other_brand")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Other_location"
    ''' <summary>
    ''' Opens the location search dialog, then passes myFormParameterStrA to ShowLocationcode and
    ''' returns focus to the location code box.
    ''' </summary>
    Private Sub BtnSeekOther_locationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_locationcode.Click
        'ค้นหาข้อมูล
        Dim SeekForm As New Frm_seeklocationcode
        SeekForm.Location = New Point(159, 101)
        SeekForm.ShowDialog(Me)
        ShowLocationcode(myFormParameterStrA)
        Me.TxtOther_locationcode.Focus()
    End Sub


    ''' <summary>
    ''' Leaving a non-empty location code box runs the same ShowLocationcode lookup with the typed
    ''' code.
    ''' </summary>
    Private Sub TxtOther_locationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_locationcode.Leave
        If TxtOther_locationcode.Text.Length > 0 Then ShowLocationcode(TxtOther_locationcode.Text)
    End Sub

#End Region

End Class
