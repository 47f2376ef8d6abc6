' Looks up reference records in an OLE DB database and copies their fields into the car form: text
' boxes, combo boxes, a picture box and the focused row of the accessory grid. A lookup starts in
' one of two ways: the user leaves a code box that has text in it, or the user clicks a search
' button, which shows a modal search dialog and then looks up the shared myFormParameterStrA
' value. Every lookup reuses the shared myConn connection. It closes and reopens the connection
' with myStrConn, then closes it at the end or on error. ShowCar loads a whole car with its
' accessory rows and owner record. The mChkLoop flag stops the accessory lookup's own grid writes
' from starting another lookup.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Personcode and Personname cells of the focused accessory-grid row from the first
    ''' Personcode row that matches. If nothing matches, the row is left unchanged. It does not
    ''' touch mChkLoop, because CellValueChanged reacts only to the Accscode column.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            ' An empty code returns at once, before the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' Closing any open state first lets the same shared connection object be reopened
                ' for this query, whatever the previous lookup left behind.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OLE DB matches parameters by position to each "?" and ignores the "@SeekCode" name.
            ' Adding parameters in a different order from the placeholders would bind the wrong
            ' values.
            mSQL = "Select * From Personcode Where Personcode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                ' Only the first matching row is read. HasRows then tells whether the query
                ' returned any row at all.
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Personcode"), mDataReader("Personcode"))
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Personname"), mDataReader("Personname"))

                End If
                mDataReader.Close()
            End With
            myConn.Close()
        Catch ex As Exception
            ' Any database or conversion error is shown as a warning with the exception text, and
            ' the connection is still closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the accessory lookup when an Accscode cell is edited. It is skipped while mChkLoop is
    ''' False, which is the case during ShowAccessorycode's own writes to the grid.
    ''' </summary>
    Private Sub GridViewCaraccs_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewCaraccs.CellValueChanged
        Dim mSeekCode As String
        If mChkLoop = False Then Exit Sub
        ' The test uses the column's Name, so other columns' edits are ignored.
        If e.Column.Name = "Accscode" Then
            mSeekCode = e.Value
            Call ShowAccessorycode(mSeekCode)
        End If

    End Sub
    ''' <summary>
    ''' Opens the accessory search dialog modally. After it returns, the code in myFormParameterStrA
    ''' is applied to the focused grid row.
    ''' </summary>
    Private Sub RepositoryItemAccscode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemAccscode.ButtonClick
        Dim ObjForm As New Frm_seekaccessorycode
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowAccessorycode(myFormParameterStrA)

    End Sub
    ''' <summary>
    ''' Writes Accscode, Accsdes and Accscount of the matching Accessorycode row into the focused
    ''' grid row. When no row matches, all three cells are blanked, so a mistyped code is cleared
    ''' rather than kept.
    ''' </summary>
    Private Sub ShowAccessorycode(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            ' Clearing the flag before the SetFocusedRowCellValue calls stops the Accscode write
            ' from raising CellValueChanged into another lookup.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Accessorycode Where Accscode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscode"), mDataReader("Accscode"))
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accsdes"), mDataReader("Accsdes"))
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscount"), mDataReader("Accscount"))

                Else
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscode"), "")
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accsdes"), "")
                    Me.GridViewCaraccs.SetFocusedRowCellValue(Me.GridViewCaraccs.Columns("Accscount"), "")

                End If

                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Runs on every path, including the early exit for an empty code and the error path,
            ' so grid edits always re-enable the lookup afterwards.
            mChkLoop = True
        End Try
    End Sub


    ''' <summary>
    ''' Form-level KeyPreview is turned off while the grid has focus, so the grid's own KeyDown
    ''' handler handles the function keys. LostFocus turns it back on.
    ''' </summary>
    Private Sub GridViewCaraccs_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewCaraccs.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewCaraccs_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewCaraccs.LostFocus
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Maps function keys to form actions: F2 SaveData, F3 DeleteData, F4 ClearText, F5 PrintData,
    ''' F6 DesignReport, F9 closes the form.
    ''' </summary>
    Private Sub GridViewCaraccs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Shows the Arhistory search dialog, looks up the code it leaves in myFormParameterStrA, and
    ''' returns focus to the ID card box.
    ''' </summary>
    Private Sub BtnSeekPersonocc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPersonocc.Click
        Dim ObjForm As New Frm_seekarhistory
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowPersonocc(myFormParameterStrA)
        TxtPersonocc.Focus()
    End Sub

    ''' <summary>
    ''' Only non-empty text is looked up, so tabbing through an empty box costs no query.
    ''' </summary>
    Private Sub TxtPersonocc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPersonocc.Leave
        If Me.TxtPersonocc.Text.Length > 0 Then
            Call ShowPersonocc(Me.TxtPersonocc.Text)
        End If
    End Sub

    ''' <summary>
    ''' Finds the Arhistory row whose IDCard matches, then writes its IDCard and Arname into the two
    ''' person boxes. If nothing matches, the typed text stays as it is.
    ''' </summary>
    Private Sub ShowPersonocc(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            ' The flag is set to False here too. It goes back to True on the success path and on
            ' the error path, but not on the early exit for an empty code, which leaves it
            ' unchanged.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Arhistory Where IDCard=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    ' Writing the stored value back replaces what was typed with the database form
                    ' of the code.
                    Me.TxtPersonocc.Text = mDataReader("IDCard")
                    Me.TxtPersonoccname.Text = mDataReader("Arname")
                End If
                mDataReader.Close()
            End With
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the car-part search dialog, then looks up its chosen code and refocuses the car code
    ''' box.
    ''' </summary>
    Private Sub BtnSeekCar_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar_code.Click
        Dim ObjForm As New Frm_seekcarpart
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowCarpart(myFormParameterStrA)
        TxtCar_code.Focus()
    End Sub

    Private Sub TxtCar_code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_code.Leave
        If Me.TxtCar_code.Text.Length > 0 Then
            Call ShowCarpart(Me.TxtCar_code.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies Car_code and Car_part from the first matching Car_part row into the two boxes. No
    ''' match leaves both boxes as they were.
    ''' </summary>
    Private Sub ShowCarpart(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Car_part Where Car_code=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.TxtCar_code.Text = mDataReader("Car_code")
                    Me.TxtCar_part.Text = mDataReader("Car_part")
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the brand search dialog, then looks up its chosen code and refocuses the brand code
    ''' box.
    ''' </summary>
    Private Sub BtnSeekCar_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar_brandcode.Click
        Dim ObjForm As New Frm_seekcarbrand
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowCar_brand(myFormParameterStrA)
        TxtCar_brandcode.Focus()
    End Sub

    Private Sub TxtCar_brandcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_brandcode.Leave
        If Me.TxtCar_brandcode.Text.Length > 0 Then
            Call ShowCar_brand(Me.TxtCar_brandcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Copies Car_brandcode and Car_brand from the first matching Car_brand row. No match leaves
    ''' the boxes unchanged.
    ''' </summary>
    Private Sub ShowCar_brand(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Car_brand Where Car_brandcode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.TxtCar_brandcode.Text = mDataReader("Car_brandcode")
                    Me.TxtCar_brand.Text = mDataReader("Car_brand")
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The first character of ComboArcardtype picks the dialog. For example, text starting with "2"
    ''' opens the loan-card search, while "1…" or an empty combo opens the receivable-card search.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click

        If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
            Dim ObjForm As New Frm_seekloancard
            ObjForm.Location = New System.Drawing.Point(159, 101)
            ObjForm.ShowDialog(Me)
            Call ShowArcard(myFormParameterStrA)
        Else
            Dim ObjForm As New Frm_seekarcard
            ObjForm.Location = New System.Drawing.Point(159, 101)
            ObjForm.ShowDialog(Me)
            Call ShowArcard(myFormParameterStrA)
        End If

        TxtRefproduct.Focus()
    End Sub
    ''' <summary>
    ''' Puts the matching contract number into TxtRefproduct. It re-reads ComboArcardtype to choose
    ''' the table, so the combo must still hold the same type that chose the dialog.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Mid on an empty combo text returns an empty string, which falls to the Arcardhead
            ' query.
            If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
                mSQL = "Select * From Loancardhead Where Contractno=?"
            Else
                mSQL = "Select * From Arcardhead Where Contractno=?"
            End If
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.TxtRefproduct.Text = mDataReader("Contractno")
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the location search dialog, then looks up its chosen code and refocuses the location
    ''' code box.
    ''' </summary>
    Private Sub BtnSeekCar_locationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar_locationcode.Click
        Dim ObjForm As New Frm_seeklocationcode
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowLocationcode(myFormParameterStrA)
        TxtCar_locationcode.Focus()

    End Sub
    Private Sub TxtCar_locationcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_locationcode.Leave
        If Me.TxtCar_locationcode.Text.Length > 0 Then
            Call ShowLocationcode(Me.TxtCar_locationcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Copies Locationcode and Locationdes from the first matching Locationcode row. No match
    ''' leaves the boxes unchanged.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim mSQL As String
        Dim mCommand As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Locationcode Where Locationcode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                Dim mDataReader As OleDbDataReader = .ExecuteReader
                mDataReader.Read()
                If mDataReader.HasRows Then
                    Me.TxtCar_locationcode.Text = mDataReader("Locationcode")
                    Me.TxtCar_locationdes.Text = mDataReader("Locationdes")

                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the car search dialog and loads the chosen car by machine number, then puts focus in
    ''' the machine number box.
    ''' </summary>
    Private Sub BtnSeekCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar.Click
        Dim ObjForm As New Frm_seekcar
        ObjForm.Location = New System.Drawing.Point(159, 101)
        ObjForm.ShowDialog(Me)
        Call ShowCar(myFormParameterStrA)
        TxtCar_machineno.Focus()
    End Sub
    Private Sub TxtCar_machineno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_machineno.Leave
        If Me.TxtCar_machineno.Text.Length > 0 Then
            Call ShowCar(Me.TxtCar_machineno.Text)
        End If
    End Sub
    ''' <summary>
    ''' Loads one car in three queries on one connection: the Car row into the form fields, its
    ''' Caraccs rows into the grid, and its CarOwn row into the owner and giver boxes. If no Car row
    ''' matches, only the picture is cleared and the other fields keep their old values.
    ''' </summary>
    Private Sub ShowCar(ByVal SeekCode As String)
        ' Runs before the empty-code check, so the picture is cleared even when no lookup happens.
        Call ClearPicture()
        Dim mCommand As New OleDbCommand
        Dim mDataAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mSQL As String
        Dim mDataReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Car Where Car_machineno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                mDataReader = .ExecuteReader
            End With
            mDataReader.Read()
            ' A NULL in any column read below makes its assignment throw. The error is then shown
            ' by the Catch, and fields filled before that column keep their new values.
            If mDataReader.HasRows Then

                Me.TxtCar_machineno.Text = mDataReader("Car_machineno")
                Me.TxtCar_code.Text = mDataReader("Car_code")
                Me.TxtCar_part.Text = mDataReader("Car_part")
                Me.TxtCar_brandcode.Text = mDataReader("Car_brandcode")
                Me.TxtCar_brand.Text = mDataReader("Car_brand")
                Me.TxtCar_model.Text = mDataReader("Car_model")
                Me.TxtCar_color.Text = mDataReader("Car_color")
                Me.TxtCar_modelyear.Text = mDataReader("Car_modelyear")
                Me.TxtCar_tankno.Text = mDataReader("Car_tankno")
                Me.TxtCar_gegis.DateTime = mDataReader("Car_gegis")
                Me.TxtCar_regno.Text = mDataReader("Car_regno")
                Me.TxtCar_province.Text = mDataReader("Car_province")
                ' The stored day, month and status values are 1-based and the combo indexes are
                ' 0-based. For example, Car_expmonth 3 selects index 2, the third item.
                Me.ComboCar_expday.SelectedIndex = mDataReader("Car_expday") - 1
                Me.ComboCar_expmonth.SelectedIndex = mDataReader("Car_expmonth") - 1
                Me.ComboCar_insureday.SelectedIndex = mDataReader("Car_insureday") - 1
                Me.ComboCar_insuremonth.SelectedIndex = mDataReader("Car_insuremonth") - 1
                Me.ComboCar_status.SelectedIndex = mDataReader("Car_status") - 1
                Me.TxtComments.Text = mDataReader("Comments")
                Me.TxtRefproduct.Text = mDataReader("Refproduct")
                Me.ComboArcardtype.Text = mDataReader("Arcardtype")
                Me.TxtCar_cost.Value = mDataReader("Car_cost")
                Me.TxtOther_cost.Value = mDataReader("Other_cost")
                Me.TxtFree_cost.Value = mDataReader("Free_cost")
                Me.TxtBroker.Value = mDataReader("Broker")
                Me.TxtTotalcost.Value = mDataReader("Totalcost")
                Me.TxtTotalprice.Value = mDataReader("Totalprice")
                Me.ComboCar_stock.Text = mDataReader("Car_stock")
                Me.TxtCar_locationcode.Text = mDataReader("Car_locationcode")
                Me.TxtCar_locationdes.Text = mDataReader("Car_locationdes")

                Me.TxtCar_pictpath.Text = mDataReader("Car_pictpath")
                ' An empty path leaves the picture as ClearPicture left it. A missing file
                ' disposes any current image, so no stale picture stays shown. Image.FromFile
                ' keeps the file open for as long as the image exists.
                If Me.TxtCar_pictpath.TextLength > 0 Then
                    If File.Exists(Me.TxtCar_pictpath.Text) Then
                        Me.InstallMap.Image = Image.FromFile(Me.TxtCar_pictpath.Text)
                    Else
                        If Not Me.InstallMap.Image Is Nothing Then
                            Me.InstallMap.Image.Dispose()
                            Me.InstallMap.Image = Nothing
                        End If
                    End If
                End If
                ' The reader must be closed here, because an OLE DB connection serves one open
                ' reader at a time. The adapter fill and the CarOwn query below reuse myConn.
                mDataReader.Close()

                ' Accessory rows come back sorted by Accscode and are bound to the grid through a
                ' new DataSet each time, which replaces the previous car's rows.
                mSQL = "Select * From Caraccs  Where Car_machineno=? Order by  Accscode"
                mDataAdapter = New OleDbDataAdapter(mSQL, myConn)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)
                mDataSet = New DataSet

                mDataSet.Clear()
                mDataAdapter.Fill(mDataSet, "Caraccs")
                Me.GridControlCaraccs.DataSource = mDataSet.Tables("Caraccs")

                mSQL = "Select * From CarOwn Where Car_machineno=? "
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    ' mCommand still holds the parameter from the Car query. Without clearing it,
                    ' a second value would be sent for the single placeholder.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    mDataReader = .ExecuteReader
                End With
                ' Read returning False means the car has no CarOwn row. In that case every owner
                ' and giver box is blanked, so no values from a previously shown car remain.
                If mDataReader.Read() Then

                Me.TxtPersonocc.Text = mDataReader("Personocc")
                Me.TxtPersonoccname.Text = mDataReader("Personoccname")
                Me.TxtOwntitle.Text = mDataReader("Owntitle")
                Me.TxtOwnname.Text = mDataReader("Ownname")
                Me.TxtOwnaddr1.Text = mDataReader("Ownaddr1")
                Me.TxtOwnaddr2.Text = mDataReader("Ownaddr2")
                Me.TxtOwntel.Text = mDataReader("Owntel")
                Me.TxtOwnidcard.Text = mDataReader("Ownidcard")
                Me.TxtOwnicardexp.Text = mDataReader("Ownicardexp")
                Me.TxtGivetitle.Text = mDataReader("Givetitle")
                Me.TxtGivename.Text = mDataReader("Givename")
                Me.TxtGiveaddr1.Text = mDataReader("Giveaddr1")
                Me.TxtGiveaddr2.Text = mDataReader("Giveaddr2")
                Me.TxtGivetel.Text = mDataReader("Givetel")
                Me.TxtGiveidcard.Text = mDataReader("Giveidcard")
                Me.TxtGiveidcardexp.Text = mDataReader("Giveidcardexp")
                Else
                    Me.TxtPersonocc.Text = ""
                    Me.TxtPersonoccname.Text = ""
                    Me.TxtOwntitle.Text = ""
                    Me.TxtOwnname.Text = ""
                    Me.TxtOwnaddr1.Text = ""
                    Me.TxtOwnaddr2.Text = ""
                    Me.TxtOwntel.Text = ""
                    Me.TxtOwnidcard.Text = ""
                    Me.TxtOwnicardexp.Text = ""
                    Me.TxtGivetitle.Text = ""
                    Me.TxtGivename.Text = ""
                    Me.TxtGiveaddr1.Text = ""
                    Me.TxtGiveaddr2.Text = ""
                    Me.TxtGivetel.Text = ""
                    Me.TxtGiveidcard.Text = ""
                    Me.TxtGiveidcardexp.Text = ""
                End If

                mDataReader.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form from the toolbar, the same as F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is the handler wired to the grid's KeyDown, and it uses the same key map. Because
    ''' KeyPreview is off while the grid has focus, these keys reach the form's actions through this
    ''' handler.
    ''' </summary>
    Private Sub GridViewCaraccs_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCaraccs.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Total cost is the sum of car, free and other cost; Broker is not included. For example,
    ''' 100000 + 5000 + 2000 gives 107000. The same sum is recomputed when any of the three boxes is
    ''' left, so the total follows whichever box was edited last.
    ''' </summary>
    Private Sub TxtCar_cost_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_cost.Leave
        Me.TxtTotalcost.Value = Me.TxtCar_cost.Value + Me.TxtFree_cost.Value + Me.TxtOther_cost.Value
    End Sub

    Private Sub TxtFree_cost_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFree_cost.Leave
        Me.TxtTotalcost.Value = Me.TxtCar_cost.Value + Me.TxtFree_cost.Value + Me.TxtOther_cost.Value
    End Sub

    Private Sub TxtOther_cost_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOther_cost.Leave
        Me.TxtTotalcost.Value = Me.TxtCar_cost.Value + Me.TxtFree_cost.Value + Me.TxtOther_cost.Value
    End Sub
End Class
