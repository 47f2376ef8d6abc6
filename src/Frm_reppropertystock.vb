' Builds and previews property stock reports through OleDb and Stimulsoft, picked by four radio
' buttons: by property type code, by location code, by a PropertyID range, or a grouped summary of
' rows whose stock flag is 'N'. The radio click handlers and ClearText change which inputs are
' visible. The seek buttons open lookup dialogs that hand a code back through the shared
' myFormParameterStrA, and ShowData checks that code against the database and turns it into a
' description. PrintData and DesignReport read the same radio state to choose a .mrt template and
' a query. Each database method reuses the shared connection myConn, reopening it from myStrConn
' first and closing it before it returns, so none relies on it being left open.
Imports System.Data.OleDb
Public Class Frm_reppropertystock
    ''' <summary>
    ''' Permission flags start as True, so the form stays fully usable when CleckPermission finds no
    ''' Permission row for the user and form. PrintData and DesignReport test mCanprint and
    ''' mCandesign themselves, so the F5 and F6 shortcuts are gated as well as the toolbar buttons.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Reads the permissions first, then ClearText puts the form into its default by-type layout
    ''' with empty inputs and the first stock option selected.
    ''' </summary>
    Private Sub Frm_reppropertystock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Show Tooltip 
        ToolTip.SetToolTip(Me.BtnSeekBegin, "ค้นหารหัส")
        ToolTip.SetToolTip(Me.BtnSeekEnd, "ค้นหารหัส")
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Enter and Down arrow move focus forward, and Up moves it back, by sending Tab or Shift+Tab.
    ''' F4, F5, F6 and F9 are shortcuts for clearing, printing, designing and closing, and they
    ''' reach the same methods as the toolbar buttons.
    ''' </summary>
    Private Sub Frm_reppropertystock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the Tab keystroke has been processed, so focus has already
            ' moved when the handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            Call DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled here
    ''' and is not passed to the focused control as input.
    ''' </summary>
    Private Sub Frm_reppropertystock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the by-type layout: one code box with its seek button and the first stock
    ''' combo are shown, while the range end box, its seek button and the second combo are hidden.
    ''' It sets the same controls as RadioButton1_Click and also checks RadioButton1 and focuses the
    ''' code box, so a layout change made in one should be copied to the other.
    ''' </summary>
    Private Sub ClearText()
        Me.LabelBegin.Visible = True
        Me.LabelBegin.Text = "ประเภทสินค้า"
        Me.TxtCodebegin.Text = ""
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekBegin.Visible = True

        Me.LabelEnd.Visible = True
        Me.LabelEnd.Text = "สถานะการตัดสต๊อก"
        Me.TxtCodeend.Text = ""
        Me.TxtCodeend.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.ComboProperty_stock.Visible = True
        ' SelectedIndex 0 needs the combo to hold at least one item; PrintData later uses the
        ' first character of the selected text as the Property_stock filter.
        Me.ComboProperty_stock.SelectedIndex = 0
        Me.LabelStock.Visible = False
        Me.ComboProperty_stock1.Visible = False

        Me.RadioButton1.Checked = True
        Me.TxtCodebegin.Focus()
    End Sub
    ''' <summary>
    ''' Opens the lookup dialog that matches the checked radio button. Each dialog is modal, so
    ''' myFormParameterStrA is read only after it closes. In type and location mode the returned
    ''' code goes through ShowData, which looks it up again and fills both the code box and the
    ''' description label. In range mode the code is copied straight into the box without a lookup.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        Dim frm As Frm_seekpropertypart
        Dim frm1 As Frm_seeklandzone
        Dim frm2 As Frm_seekproperty

        If RadioButton1.Checked = True Then
            frm = New Frm_seekpropertypart
            ' Each lookup dialog is given the same fixed Location before it is shown.
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            Me.TxtCodebegin.Focus()
        End If
        If RadioButton2.Checked = True Then
            frm1 = New Frm_seeklandzone
            frm1.Location = New System.Drawing.Point(159, 101)
            frm1.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            Me.TxtCodebegin.Focus()
        End If
        If Me.RadioButton3.Checked = True Then
            frm2 = New Frm_seekproperty
            frm2.Location = New System.Drawing.Point(159, 101)
            frm2.ShowDialog(Me)
            ' An empty returned string leaves whatever is already in the box.
            If myFormParameterStrA.Length > 0 Then
                Me.TxtCodebegin.Text = myFormParameterStrA
            End If
            Me.TxtCodebegin.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fills the end of the PropertyID range. It acts only in range mode, the one layout in which
    ''' RadioButton3_Click makes this button visible.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        Dim frm2 As Frm_seekproperty

        If Me.RadioButton3.Checked = True Then
            frm2 = New Frm_seekproperty
            frm2.Location = New System.Drawing.Point(159, 101)
            frm2.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                Me.TxtCodeend.Text = myFormParameterStrA
            End If
            Me.TxtCodeend.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the table for the checked mode: Property_part by Property_code in type
    ''' mode, Landzone in location mode. It writes the stored code into TxtCodebegin and the
    ''' description into LabelDes, and when no row matches it blanks both, so an unknown typed code
    ''' is cleared. In range or summary mode no query runs. It opens and closes myConn itself, which
    ''' is why PrintData reopens the connection after calling it.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim mSQL As String
        Dim dr As OleDbDataReader

        Try
            ' Empty input returns before the connection is touched, and the box and label are left
            ' as they were.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' Closing first resets a connection that was left open elsewhere; the connection
                ' string can only be assigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '*** ประเภท
            If RadioButton1.Checked = True Then
                mSQL = "Select * From Property_part Where Property_code=?"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Property_code", SeekCode)
                    dr = .ExecuteReader
                End With
                ' Read moves to the first row and HasRows reports whether the query returned any,
                ' so if several rows share the code only the first one is used.
                dr.Read()
                If dr.HasRows Then
                    Me.TxtCodebegin.Text = dr.Item("Property_code")
                    ' Joining the field with an empty string turns a null into empty text, so the
                    ' comparison and the assignment do not fail on DBNull.
                    If dr.Item("Property_part") & "" <> "" Then
                        Me.LabelDes.Text = dr.Item("Property_part")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    Me.TxtCodebegin.Text = ""
                    Me.LabelDes.Text = ""
                End If
                dr.Close()
            End If
            '*** รหัสที่ตั้ง
            If RadioButton2.Checked = True Then
                mSQL = "Select * From Landzone Where Landzone=?"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Landzone", SeekCode)
                    dr = .ExecuteReader
                End With
                dr.Read()
                If dr.HasRows Then
                    Me.TxtCodebegin.Text = dr.Item("Landzone")
                    If dr.Item("Landdes") & "" <> "" Then
                        Me.LabelDes.Text = dr.Item("Landdes")
                    Else
                        Me.LabelDes.Text = ""
                    End If
                Else
                    Me.TxtCodebegin.Text = ""
                    Me.LabelDes.Text = ""
                End If
                dr.Close()
            End If
            ' The reader is already closed in whichever branch ran, so the connection can be
            ' closed here; in range or summary mode it was opened and closed without any query.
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
    ''' Builds and previews the report for the checked mode. The three filtered modes share one
    ''' pattern: refresh the description, build a table shaped like Property plus two aliased
    ''' columns, query matching Property rows into the grid, copy each grid row into that table
    ''' along with the contract holder's name, then load, compile and fill the template. The summary
    ''' mode registers a grouped query directly instead.
    ''' </summary>
    Private Sub PrintData()
        Dim cmd As OleDbCommand
        Dim mSQL As String
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        '-----------------------
        Dim RptFilename As String
        Dim report As Stimulsoft.Report.StiReport
        '-----------------------
        Dim ItemSub As String
        Dim SubMainTable As String
        Dim dr As OleDbDataReader
        Dim dt As DataTable
        Dim nrow As DataRow
        Dim j As Integer
        Dim Page As String
        Dim da1 As OleDbDataAdapter
        Dim ds1 As DataSet

        Try
            ' The flag is checked here as well as through the disabled toolbar button, because F5
            ' calls this method directly.
            If mCanprint = False Then Exit Sub
            report = New Stimulsoft.Report.StiReport
            cmd = New OleDbCommand
            ' The wait cursor is set before any database work and is put back in Finally on every
            ' exit path.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            '----------------------------
            ' รหัส
            '----------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then ' Code
                ' With no type code the description is blanked, and the query below runs with an
                ' empty code, so it matches only rows whose Property_code is empty.
                If Me.TxtCodebegin.Text = "" Then
                    Me.LabelDes.Text = ""
                Else
                    ' ShowData closes myConn when it finishes, so the connection is reopened just
                    ' below before the report queries run.
                    Call ShowData(Me.TxtCodebegin.Text)
                End If


                ' Each mode has its own template under myReportPath, and DesignReport opens the
                ' same file names.
                RptFilename = myReportPath & "\Rep_propertystockbycode.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' This query supplies the column layout: every Property column plus Artitles and
                ' Arnames, both aliased from Property_part. Only rows whose PropertyID equals the
                ' literal 'Blank' come back. The loop appends the report rows to this table, so ds
                ' ends up holding the data the template receives.
                ItemSub = " Select  Property.* , Property_part As Artitles, Property_part As Arnames  "
                ItemSub &= " From Property  Where PropertyID ='Blank'"
                da = New OleDbDataAdapter(ItemSub, myConn)
                ds = New DataSet
                ' The table is named Property inside ds, and dt below is that same table object.
                da.Fill(ds, "Property")
                With ds
                    dt = .Tables("Property")
                End With
                '----------------------------

                ' เอาหัวมา
                Page = 1
                mSQL = "Select  * From Property    "
                mSQL &= " Where Property_code =? "
                mSQL &= " And Property_stock =? "
                mSQL &= " Order By PropertyID"

                da1 = New OleDbDataAdapter(mSQL, myConn)
                ' OleDb parameters are matched by position, so the order of the AddWithValue calls
                ' must follow the order of the ? markers; the parameter names are only labels.
                da1.SelectCommand.Parameters.AddWithValue("@Property_code", Me.TxtCodebegin.Text)
                ' The stock filter is the first character of the combo's text. For example, an
                ' item whose text starts with N sends 'N', the same value the summary report uses
                ' as a literal.
                da1.SelectCommand.Parameters.AddWithValue("@Property_stock", Mid(Me.ComboProperty_stock.Text, 1, 1))
                ds1 = New DataSet
                da1.Fill(ds1, "Property")
                ' The matches are bound to the grid and then read back through its view, so the
                ' row order and count come from the view rather than straight from ds1.
                Me.GridControl.DataSource = ds1.Tables("Property")
                Me.GridView.MoveFirst()
                ' Each pass reads the focused row and then moves focus down by one, starting from
                ' the first row, so the loop copies RowCount rows. For example, three matching
                ' properties give three appended rows in the grid's order.
                For j = 0 To Me.GridView.RowCount - 1
                    nrow = dt.NewRow
                    nrow("PropertyID") = Me.GridView.GetFocusedRowCellValue("PropertyID")
                    nrow("Property_part") = Me.GridView.GetFocusedRowCellValue("Property_part")
                    nrow("Landdes1") = Me.GridView.GetFocusedRowCellValue("Landdes1")
                    nrow("Landdes2") = Me.GridView.GetFocusedRowCellValue("Landdes2")
                    nrow("Landdes3") = Me.GridView.GetFocusedRowCellValue("Landdes3")
                    nrow("Landdes4") = Me.GridView.GetFocusedRowCellValue("Landdes4")
                    nrow("Landdes5") = Me.GridView.GetFocusedRowCellValue("Landdes5")
                    nrow("Refproduct") = Me.GridView.GetFocusedRowCellValue("Refproduct")
                    nrow("ARCardtype") = Me.GridView.GetFocusedRowCellValue("ARCardtype")
                    ' The contract holder's name comes from Arcardhead when ARCardtype is '1' and
                    ' from Loancardhead for any other value, including null, which the
                    ' empty-string prefix turns into ''. Refproduct is the contract number looked
                    ' up. The name is title and name joined by one space, e.g. title T and name N
                    ' give 'T N', and a missing contract leaves Arnames empty.
                    If "" & Me.GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            ' Appending "" sends an empty string instead of DBNull when Refproduct
                            ' is null.
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                        dr.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                    End If

                    dr.Close()
                    nrow("Landzone") = Me.GridView.GetFocusedRowCellValue("Landzone")
                    nrow("Landdes") = Me.GridView.GetFocusedRowCellValue("Landdes")
                    nrow("Owntitle") = Me.GridView.GetFocusedRowCellValue("Owntitle")
                    nrow("Ownname") = Me.GridView.GetFocusedRowCellValue("Ownname")
                    nrow("Property_cost") = Me.GridView.GetFocusedRowCellValue("Property_cost")
                    nrow("Property_price") = Me.GridView.GetFocusedRowCellValue("Property_price")
                    nrow("Property_stock") = Me.GridView.GetFocusedRowCellValue("Property_stock")
                    ' Adding the row to dt also adds it to ds, because dt is the Property table
                    ' that ds holds.
                    dt.Rows.Add(nrow)
                    Me.GridView.MoveNext()
                Next
                '--------------------------------------------------
                SubMainTable = "Property"
                '-----------------------
                '*** Condition ***
                ItemSub = "ประเภทสินค้า : " & Me.TxtCodebegin.Text & "-" & Me.LabelDes.Text & "      สถานะการตัดสต๊อก : " & Me.ComboProperty_stock.Text & " "
                '-----------------------
                If ds.Tables(SubMainTable).Rows.Count = 0 Then
                    ' The count comes from the table the loop filled, so it is zero when the
                    ' filtered query matched no property. Finally still resets the cursor and
                    ' closes the connection after Exit Sub.
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' The template is loaded and compiled before the report variables are assigned
                ' through the indexer. ShowCondition receives ItemSub, the filter line built from
                ' the code, a dash, the description and the full stock combo text.
                report.ScriptLanguage = CType(Stimulsoft.Report.StiReportLanguageType.VB, Stimulsoft.Report.StiReportLanguageType)
                report.Load(RptFilename)
                report.Compile() ' Compile Report before use report variable
                '-----------------------
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = ItemSub
                '-----------------------
                report.RegData(ds)
                ' RegData has handed the whole DataSet to the template, and Show opens the
                ' rendered report in a preview window.
                report.Show()
                myConn.Close()
            End If
            '----------------------------
            ' รหัสที่ตั้ง
            '----------------------------
            If RadioButton2.Checked = True Then ' รหัสที่ตั้ง
                ' Follows the same flow as type mode, except that the code is a Landzone value:
                ' ShowData resolves its description from Landzone, and the Property query filters
                ' on Landzone instead of Property_code.
                If Me.TxtCodebegin.Text = "" Then
                    Me.LabelDes.Text = ""
                Else
                    Call ShowData(Me.TxtCodebegin.Text)
                End If


                RptFilename = myReportPath & "\Rep_propertystockbylandzone.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ItemSub = " Select  Property.* , Property_part As Artitles, Property_part As Arnames  "
                ItemSub &= " From Property  Where PropertyID ='Blank'"
                da = New OleDbDataAdapter(ItemSub, myConn)
                ds = New DataSet
                da.Fill(ds, "Property")
                With ds
                    dt = .Tables("Property")
                End With
                '----------------------------

                ' เอาหัวมา
                Page = 1
                mSQL = "Select  * From Property    "
                mSQL &= " Where Landzone =? "
                mSQL &= " And Property_stock =? "
                mSQL &= " Order By PropertyID"

                da1 = New OleDbDataAdapter(mSQL, myConn)
                ' As in type mode, the Landzone value must come before the stock value to match
                ' the order of the ? markers.
                da1.SelectCommand.Parameters.AddWithValue("@Landzone", Me.TxtCodebegin.Text)
                da1.SelectCommand.Parameters.AddWithValue("@Property_stock", Mid(Me.ComboProperty_stock.Text, 1, 1))
                ds1 = New DataSet
                da1.Fill(ds1, "Property")
                Me.GridControl.DataSource = ds1.Tables("Property")
                Me.GridView.MoveFirst()
                For j = 0 To Me.GridView.RowCount - 1
                    nrow = dt.NewRow
                    nrow("PropertyID") = Me.GridView.GetFocusedRowCellValue("PropertyID")
                    nrow("Property_part") = Me.GridView.GetFocusedRowCellValue("Property_part")
                    nrow("Landdes1") = Me.GridView.GetFocusedRowCellValue("Landdes1")
                    nrow("Landdes2") = Me.GridView.GetFocusedRowCellValue("Landdes2")
                    nrow("Landdes3") = Me.GridView.GetFocusedRowCellValue("Landdes3")
                    nrow("Landdes4") = Me.GridView.GetFocusedRowCellValue("Landdes4")
                    nrow("Landdes5") = Me.GridView.GetFocusedRowCellValue("Landdes5")
                    nrow("Refproduct") = Me.GridView.GetFocusedRowCellValue("Refproduct")
                    nrow("ARCardtype") = Me.GridView.GetFocusedRowCellValue("ARCardtype")
                    ' The contract lookup and the name format are the same as in type mode:
                    ' Arcardhead for type '1', Loancardhead otherwise.
                    If "" & Me.GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                        dr.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                    End If

                    dr.Close()
                    nrow("Landzone") = Me.GridView.GetFocusedRowCellValue("Landzone")
                    nrow("Landdes") = Me.GridView.GetFocusedRowCellValue("Landdes")
                    nrow("Owntitle") = Me.GridView.GetFocusedRowCellValue("Owntitle")
                    nrow("Ownname") = Me.GridView.GetFocusedRowCellValue("Ownname")
                    nrow("Property_cost") = Me.GridView.GetFocusedRowCellValue("Property_cost")
                    nrow("Property_price") = Me.GridView.GetFocusedRowCellValue("Property_price")
                    nrow("Property_stock") = Me.GridView.GetFocusedRowCellValue("Property_stock")
                    dt.Rows.Add(nrow)
                    Me.GridView.MoveNext()
                Next
                '--------------------------------------------------
                SubMainTable = "Property"
                '-----------------------
                '*** Condition ***
                ItemSub = "รหัสที่ตั้ง : " & Me.TxtCodebegin.Text & "-" & Me.LabelDes.Text & "      ชนิดการตัดสต๊อก : " & Me.ComboProperty_stock.Text & " "
                '-----------------------
                If ds.Tables(SubMainTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = CType(Stimulsoft.Report.StiReportLanguageType.VB, Stimulsoft.Report.StiReportLanguageType)
                report.Load(RptFilename)
                report.Compile() ' Compile Report before use report variable
                '-----------------------
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = ItemSub
                '-----------------------
                report.RegData(ds)
                report.Show()
                myConn.Close()
            End If
            '----------------------------
            ' เลขที่หลักทรัพย์
            '----------------------------
            If RadioButton3.Checked = True Then ' รายละเอียด
                ' Range mode does not call ShowData, so LabelDes is not refreshed and is left out
                ' of the condition text; both ends of the range come straight from the two code
                ' boxes.
                RptFilename = myReportPath & "\Rep_propertystockbyID.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ItemSub = " Select  Property.* , Property_part As Artitles, Property_part As Arnames  "
                ItemSub &= " From Property  Where PropertyID ='Blank'"
                da = New OleDbDataAdapter(ItemSub, myConn)
                ds = New DataSet
                da.Fill(ds, "Property")
                With ds
                    dt = .Tables("Property")
                End With
                '----------------------------
                ' เอาหัวมา
                Page = 1
                mSQL = "Select  * From Property    "
                ' Between includes both ends and compares PropertyID as stored, so for text IDs
                ' the range 'A001' to 'A010' includes 'A005'. If the start sorts after the end,
                ' nothing matches and the empty-data message appears.
                mSQL = mSQL & " Where PropertyID Between ? And ? "
                mSQL = mSQL & " And Property_stock =? "
                mSQL = mSQL & " Order By PropertyID"
                da1 = New OleDbDataAdapter(mSQL, myConn)
                da1.SelectCommand.Parameters.AddWithValue("@PropertyID_begin", Me.TxtCodebegin.Text)
                da1.SelectCommand.Parameters.AddWithValue("@PropertyID_end", Me.TxtCodeend.Text)
                ' This mode reads the second stock combo, the one its layout shows, instead of
                ' ComboProperty_stock.
                da1.SelectCommand.Parameters.AddWithValue("@Property_stock", Mid(Me.ComboProperty_stock1.Text, 1, 1))
                ds1 = New DataSet
                da1.Fill(ds1, "Property")
                Me.GridControl.DataSource = ds1.Tables("Property")
                Me.GridView.MoveFirst()
                For j = 0 To Me.GridView.RowCount - 1
                    nrow = dt.NewRow
                    nrow("PropertyID") = Me.GridView.GetFocusedRowCellValue("PropertyID")
                    nrow("Property_part") = Me.GridView.GetFocusedRowCellValue("Property_part")
                    nrow("Landdes1") = Me.GridView.GetFocusedRowCellValue("Landdes1")
                    nrow("Landdes2") = Me.GridView.GetFocusedRowCellValue("Landdes2")
                    nrow("Landdes3") = Me.GridView.GetFocusedRowCellValue("Landdes3")
                    nrow("Landdes4") = Me.GridView.GetFocusedRowCellValue("Landdes4")
                    nrow("Landdes5") = Me.GridView.GetFocusedRowCellValue("Landdes5")
                    nrow("Refproduct") = Me.GridView.GetFocusedRowCellValue("Refproduct")
                    nrow("ARCardtype") = Me.GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & Me.GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        mSQL = "Select  *  From Arcardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                        dr.Close()
                    Else
                        mSQL = "Select  *  From Loancardhead "
                        mSQL &= " Where Contractno=? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Me.GridView.GetFocusedRowCellValue("Refproduct") & "")
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            nrow("Arnames") = dr.Item("Artitle") & " " & dr.Item("Arname")
                        Else
                            nrow("Arnames") = ""
                        End If
                    End If

                    dr.Close()
                    nrow("Landzone") = Me.GridView.GetFocusedRowCellValue("Landzone")
                    nrow("Landdes") = Me.GridView.GetFocusedRowCellValue("Landdes")
                    nrow("Owntitle") = Me.GridView.GetFocusedRowCellValue("Owntitle")
                    nrow("Ownname") = Me.GridView.GetFocusedRowCellValue("Ownname")
                    nrow("Property_cost") = Me.GridView.GetFocusedRowCellValue("Property_cost")
                    nrow("Property_price") = Me.GridView.GetFocusedRowCellValue("Property_price")
                    nrow("Property_stock") = Me.GridView.GetFocusedRowCellValue("Property_stock")
                    ' As in the other modes, the row lands in ds through dt, and the empty-data
                    ' check below counts these appended rows.
                    dt.Rows.Add(nrow)
                    Me.GridView.MoveNext()
                Next
                '--------------------------------------------------
                SubMainTable = "Property"
                '-----------------------
                '*** Condition ***
                ItemSub = "ตั้งแต่เลขที่ : " & Me.TxtCodebegin.Text & "      ถึงเลขที่ : " & Me.TxtCodeend.Text & "      สถานะการตัดสต๊อก : " & Me.ComboProperty_stock1.Text & " "
                '-----------------------
                If ds.Tables(SubMainTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = CType(Stimulsoft.Report.StiReportLanguageType.VB, Stimulsoft.Report.StiReportLanguageType)
                report.Load(RptFilename)
                report.Compile() ' Compile Report before use report variable
                '-----------------------
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = ItemSub
                '-----------------------
                report.RegData(ds)
                report.Show()
                myConn.Close()
            End If

            '----------------------------
            ' รายงานสต๊อกทั้งหมด
            '----------------------------
            If RadioButton4.Checked = True Then
                ' Summary mode takes no input. It groups every Property row whose Property_stock
                ' is 'N' by type and location, sums cost and price, and counts the rows as
                ' Cal_Code. For example, two such rows that share code, part, zone and
                ' description, with costs 100 and 250, give one row with Property_cost 350 and
                ' Cal_Code 2.
                RptFilename = myReportPath & "\Rep_propertystockbyall.mrt"
                mSQL = "Select Property_code, Property_part, Landzone, Landdes, "
                mSQL &= " SUM(Property_cost) AS Property_cost, SUM(Property_price) AS Property_price, "
                mSQL &= " COUNT(Property_code) AS Cal_Code FROM  Property "
                mSQL &= " Where Property_stock = 'N' "
                mSQL &= " Group By Property_code,Property_part,Landzone,Landdes"
                mSQL &= " Order By Property_code"
                '--------------------------------------------------
                SubMainTable = "Property"
                '-----------------------
                '*** Condition ***
                ItemSub = " "
                '-----------------------
                da = New OleDbDataAdapter(mSQL, myConn)
                ' The connection opened at the start of the method is still open here, because
                ' this branch never calls ShowData.
                ds = New DataSet
                da.Fill(ds, SubMainTable)
                If ds.Tables(SubMainTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = CType(Stimulsoft.Report.StiReportLanguageType.VB, Stimulsoft.Report.StiReportLanguageType)
                report.Load(RptFilename)
                report.Compile() ' Compile Report before use report variable
                '-----------------------
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = ItemSub
                '-----------------------
                report.RegData(ds)
                report.Show()
                myConn.Close()
            End If
        Catch ex As Exception
            ' Any failure in a query, the template load or the compile is reported here. Finally
            ' then resets the cursor and closes the connection on every path, including the early
            ' Exit Sub returns.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the template for the checked mode, with every Property row,
    ''' ordered by PropertyID, registered as data. All four modes use that same query, including the
    ''' summary mode whose printed report uses a grouped query. The template is not compiled here
    ''' because no variables are set.
    ''' </summary>
    Private Sub DesignReport()
        Dim mSQL As String
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim RptFilename As String
        Dim report As Stimulsoft.Report.StiReport
        Dim SubMainTable As String

        ' The flag is tested before the Try, so nothing changes the cursor or connection when
        ' designing is not allowed; F6 calls this method directly, which is why the check lives
        ' here.
        If mCandesign = False Then Exit Sub
        report = New Stimulsoft.Report.StiReport

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                RptFilename = myReportPath & "\Rep_propertystockbycode.mrt"
                mSQL = "Select * From Property"
                mSQL = mSQL & " Order By PropertyID"
                SubMainTable = "Property"
            End If
            If RadioButton2.Checked = True Then
                RptFilename = myReportPath & "\Rep_propertystockbylandzone.mrt"
                mSQL = "Select * From Property"
                mSQL = mSQL & " Order By PropertyID"
                SubMainTable = "Property"
            End If
            If RadioButton3.Checked = True Then
                RptFilename = myReportPath & "\Rep_propertystockbyID.mrt"
                mSQL = "Select * From Property"
                mSQL = mSQL & " Order By PropertyID"
                SubMainTable = "Property"
            End If
            If RadioButton4.Checked = True Then
                RptFilename = myReportPath & "\Rep_propertystockbyall.mrt"
                mSQL = "Select * From Property"
                mSQL = mSQL & " Order By PropertyID"
                SubMainTable = "Property"
            End If
            da = New OleDb.OleDbDataAdapter(mSQL, myConn)
            ds = New DataSet
            da.Fill(ds, SubMainTable)

            report.ScriptLanguage = CType(Stimulsoft.Report.StiReportLanguageType.VB, Stimulsoft.Report.StiReportLanguageType)
            ' Loading uses the same file that PrintData opens for the same mode, so changes saved
            ' in the designer show up in the next preview.
            report.Load(RptFilename)

            report.RegData(ds)

            ' Design opens the designer with the loaded template and the data registered above.
            report.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, copies its Canopen,
    ''' Canprint and Candesign values into the flags, and disables the matching toolbar buttons when
    ''' a flag is False. Only the first matching row is used, and with none the flags keep their
    ''' True defaults. Because the lookup uses the Name property, renaming the form changes which
    ''' Permission row applies.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim frmName As String = Me.Name
        Dim mSQL As String
        Dim dr As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The two ? markers are filled by position: user code first, then form name.
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string for the parameter.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", frmName)
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then
                ' The stored fields are converted to Boolean on assignment; if one fails, the
                ' Catch below reports it and the flags keep the values they had.
                mCanopen = dr.Item("Canopen")
                mCanprint = dr.Item("Canprint")
                mCandesign = dr.Item("Candesign")
                If mCanprint = False Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    Me.ToolStripDesign.Enabled = False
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
    ''' <summary>
    ''' Gives the same layout as ClearText without moving focus; any change here should also be made
    ''' there.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.LabelBegin.Visible = True
        Me.LabelBegin.Text = "ประเภทสินค้า"
        Me.TxtCodebegin.Text = ""
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekBegin.Visible = True

        Me.LabelEnd.Visible = True
        Me.LabelEnd.Text = "สถานะการตัดสต๊อก"
        Me.TxtCodeend.Text = ""
        Me.TxtCodeend.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.ComboProperty_stock.Visible = True
        Me.ComboProperty_stock.SelectedIndex = 0
        Me.LabelStock.Visible = False
        Me.ComboProperty_stock1.Visible = False

    End Sub
    ''' <summary>
    ''' Same layout as type mode, with only the caption changed, so the seek button and ShowData
    ''' treat the code as a Landzone.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Me.LabelBegin.Visible = True
        Me.LabelBegin.Text = "รหัสที่ตั้ง"
        Me.TxtCodebegin.Text = ""
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekBegin.Visible = True

        Me.LabelEnd.Visible = True
        Me.LabelEnd.Text = "สถานะการตัดสต๊อก"
        Me.TxtCodeend.Text = ""
        Me.TxtCodeend.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.ComboProperty_stock.Visible = True
        Me.ComboProperty_stock.SelectedIndex = 0
        Me.LabelStock.Visible = False
        Me.ComboProperty_stock1.Visible = False
    End Sub

    ''' <summary>
    ''' Range layout: the end box and its seek button appear, and the first stock combo is replaced
    ''' by ComboProperty_stock1 under LabelStock, which PrintData reads in this mode.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Me.LabelBegin.Visible = True
        Me.LabelBegin.Text = "ตั้งแต่เลขที่"
        Me.TxtCodebegin.Text = ""
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekBegin.Visible = True

        Me.LabelEnd.Visible = True
        Me.LabelEnd.Text = "ถึงเลขที่"
        Me.TxtCodeend.Text = ""
        Me.TxtCodeend.Visible = True
        Me.BtnSeekEnd.Visible = True
        Me.ComboProperty_stock.Visible = False
        Me.LabelStock.Visible = True
        Me.LabelStock.Text = "สถานะการตัดสต๊อก"
        Me.ComboProperty_stock1.Visible = True
        Me.ComboProperty_stock1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Summary layout hides every input because the summary query takes no parameters; the code
    ''' boxes are also emptied, so returning to another mode starts blank.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.LabelBegin.Visible = False
        Me.TxtCodebegin.Text = ""
        Me.TxtCodebegin.Visible = False
        Me.BtnSeekBegin.Visible = False

        Me.LabelEnd.Visible = False
        Me.TxtCodeend.Text = ""
        Me.TxtCodeend.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.ComboProperty_stock.Visible = False
        Me.LabelStock.Visible = False
        Me.ComboProperty_stock1.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
