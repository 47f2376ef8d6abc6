' Builds printable stock reports over the Electronic table and opens them in the Stimulsoft viewer
' or designer, filtered by one of six modes picked with RadioButton1 to RadioButton6: product
' type, brand, model, storage location, serial-number range, or an all-items summary. Each radio
' click handler rearranges the two code boxes, the model box and the stock-status combo for its
' mode. The seek buttons open picker dialogs and then call ShowData or ShowData1 to turn a code
' into its description label. PrintData reads the same controls to build its queries and the
' condition text printed on the report. Every database method shares the connection myConn and
' reopens it from myStrConn before use, and CleckPermission sets the print and design flags that
' PrintData and DesignReport check first.
Imports Stimulsoft.Report
Public Class Frm_repelectronicstock
    ''' <summary>
    ''' Permission flags start as True and stay True unless CleckPermission finds a Permission row
    ''' for this user and form, so a user with no row gets full access.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Sets the search-code tooltips, loads the permission flags, and then puts the inputs into
    ''' product-type mode with RadioButton1 checked.
    ''' </summary>
    Private Sub Frm_repelectronicstock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekBegin, "ค้นหารหัส")
        ToolTip.SetToolTip(BtnSeekEnd, "ค้นหารหัส")
        ' Must run before any printing or designing, because it may disable the toolbar buttons
        ' and clear the flags that PrintData and DesignReport test.
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Form-level keyboard shortcuts: Enter and Down move focus forward, Up moves it back, F4
    ''' resets the inputs, F5 prints, F6 opens the designer, and F9 closes the form.
    ''' </summary>
    Private Sub Frm_repelectronicstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait posts a Tab to the focused control, so Enter and Down step through the
            ' inputs in tab order.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys notation "+" means Shift, so this sends Shift+Tab and moves focus to the
            ' previous control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        ' F5 and F6 bypass the toolbar buttons that CleckPermission may disable, which is why
        ' PrintData and DesignReport check mCanprint and mCandesign again themselves.
        If e.KeyCode = Keys.F5 Then
            PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled so the focused control does not act on it after KeyDown
    ''' has already moved focus with a Tab.
    ''' </summary>
    Private Sub Frm_repelectronicstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default product-type mode. The first code box and its seek button are shown,
    ''' the second code box is hidden, and the stock-status combo stands in the second row.
    ''' </summary>
    Private Sub ClearText()
        'กรณีเลือกแบบประเภท
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboElectronic_stock.Visible = True
        ' Picks the combo's first item. The combo needs at least one item, or setting index 0
        ' throws.
        ComboElectronic_stock.SelectedIndex = 0
        Txtmodel.Visible = False

        ' Checking RadioButton1 in code does not raise its Click handler, which is why the control
        ' setup above is written out again here.
        RadioButton1.Checked = True
        TxtCodebegin.Focus()

    End Sub
    ''' <summary>
    ''' Opens the picker that matches the current mode. In type, brand and location modes, ShowData
    ''' then checks the returned code and fills LabelDes. In serial mode the value is copied
    ''' straight into the box with no lookup. Model and all-items modes hide this button, so no
    ''' branch handles them.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked = True Then 'ประเภท
            Dim Frm As New Frm_seekelectronicpart
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            ' ShowData looks up whatever code myFormParameterStrA holds after the dialog closes.
            ' An empty value makes it return at once and leaves the box and label as they were.
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton2.Checked = True Then 'ยี่ห้อ
            Dim Frm As New Frm_seekelectronicbrand
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        ' In location mode the first box holds a storage location code, so this uses the location
        ' picker. The product type in the second box is picked through BtnSeekEnd.
        If RadioButton4.Checked = True Then 'สถานที่เก็บ
            Dim Frm As New Frm_seeklocationcode
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        ' Serial numbers are not checked against a table here; the chosen value is copied into the
        ' box as it is.
        If RadioButton5.Checked = True Then 'หมายเลข
            Dim Frm As New Frm_seekelectronic
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            ' Copies only a non-empty value, so closing the picker without a choice keeps the
            ' serial number already typed.
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the second code box, which is visible only in location mode, where it holds a product
    ''' type, and in serial mode, where it holds the end of the serial range.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        ' In location mode the second box is a product type, so this uses the product-type picker
        ' and ShowData1, which writes to TxtCodeend and LabelDes1.
        If RadioButton4.Checked = True Then  'สถานที่เก็บ, ประเภทสินค้า
            Dim Frm As New Frm_seekelectronicpart
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            ShowData1(myFormParameterStrA)
            TxtCodeend.Focus()
        End If
        If RadioButton5.Checked = True Then 'หมายเลข
            Dim Frm As New Frm_seekelectronic
            Frm.Location = New System.Drawing.Point(159, 101)
            Frm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend.Text = myFormParameterStrA
            End If
            TxtCodeend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in the table for the current mode: Electronic_part for type,
    ''' Electronic_brand for brand, Locationcode for location. It writes the stored code back into
    ''' TxtCodebegin and the description into LabelDes. A code that is not found clears both, so an
    ''' unknown typed code is wiped out. In other modes it only opens and closes the connection.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim Sql As String
        Dim MyCommand As New OleDb.OleDbCommand
        Dim MyDataReader As OleDb.OleDbDataReader
        Try
            ' An empty code returns before the connection is touched, so the caller's connection
            ' state is left unchanged in that case.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            ' myConn is shared across the form, so any open state left by another method is closed
            ' and the connection is rebuilt from myStrConn before this query.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Only one radio button can be checked, so at most one of the three lookups below
            ' runs.
            If RadioButton1.Checked = True Then
                Sql = "Select * From Electronic_part Where Electronic_code=?"
                With MyCommand
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Electronic_code", SeekCode)
                    MyDataReader = .ExecuteReader
                End With
                ' Read moves to the first matching row. If codes are unique this is the only row;
                ' any further matches are ignored.
                MyDataReader.Read()
                If MyDataReader.HasRows Then
                    ' Replacing the typed text with the stored code makes the box show the key
                    ' exactly as the database holds it.
                    TxtCodebegin.Text = MyDataReader.Item("Electronic_code")
                    ' In Visual Basic, concatenating a DBNull field with "" gives "", so this test
                    ' treats a null description the same as an empty one and avoids assigning
                    ' DBNull to a label.
                    If MyDataReader.Item("Electronic_part") & "" <> "" Then
                        LabelDes.Text = MyDataReader.Item("Electronic_part")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    ' A missing code clears the box as well, so PrintData, which calls this method
                    ' first, then filters on an empty code.
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                MyDataReader.Close()
            End If
            If RadioButton2.Checked = True Then
                Sql = "Select * From Electronic_brand Where Electronic_brandcode=?"
                With MyCommand
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Electronic_brandcode", SeekCode)
                    MyDataReader = .ExecuteReader
                End With
                MyDataReader.Read()
                If MyDataReader.HasRows Then
                    TxtCodebegin.Text = MyDataReader.Item("Electronic_brandcode")
                    If MyDataReader.Item("Electronic_brand") & "" <> "" Then
                        LabelDes.Text = MyDataReader.Item("Electronic_brand")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                MyDataReader.Close()
            End If
            If RadioButton4.Checked = True Then
                Sql = "Select * From Locationcode Where Locationcode=?"
                With MyCommand
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Locationcode", SeekCode)
                    MyDataReader = .ExecuteReader
                End With
                MyDataReader.Read()
                If MyDataReader.HasRows Then
                    TxtCodebegin.Text = MyDataReader.Item("Locationcode")
                    If MyDataReader.Item("Locationdes") & "" <> "" Then
                        LabelDes.Text = MyDataReader.Item("Locationdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCodebegin.Text = ""
                    LabelDes.Text = ""
                End If
                MyDataReader.Close()
            End If
            ' Closing here means callers such as PrintData cannot rely on myConn still being open
            ' after this returns.
            myConn.Close()
        Catch ex As Exception
            ' Any database error ends in a warning box and a closed connection; the text box and
            ' label keep whatever values they had reached.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of ShowData for the second row of inputs. It resolves a product-type code into
    ''' TxtCodeend and LabelDes1, and only in location mode. Its empty-code, not-found and error
    ''' behaviour match ShowData.
    ''' </summary>
    Private Sub ShowData1(ByVal SeekCode As String)
        Dim Sql As String
        Dim MyCommand As New OleDb.OleDbCommand
        Dim MyDataReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Product-type lookup for the second box in location mode. With any other radio button
            ' checked, this method only opens and closes the connection.
            If RadioButton4.Checked = True Then
                Sql = "Select * From Electronic_part Where Electronic_code=?"
                With MyCommand
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Electronic_code", SeekCode)
                    MyDataReader = .ExecuteReader
                End With
                MyDataReader.Read()
                If MyDataReader.HasRows Then
                    TxtCodeend.Text = MyDataReader.Item("Electronic_code")
                    If MyDataReader.Item("Electronic_part") & "" <> "" Then
                        LabelDes1.Text = MyDataReader.Item("Electronic_part")
                    Else
                        LabelDes1.Text = ""
                    End If
                Else
                    TxtCodeend.Text = ""
                    LabelDes1.Text = ""
                End If
                MyDataReader.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Builds and shows the report for the checked mode. The type, brand, model and serial modes
    ''' load the matching Electronic rows into Myds1 and bind them to the grid. They then walk the
    ''' grid row by row, copying each row into a table in Myds and adding a customer name. The
    ''' location and all-items modes fill Myds straight from one query. Each mode ends by loading
    ''' its .mrt file from myReportPath and passing in the company name, user name and condition
    ''' text.
    ''' </summary>
    Private Sub PrintData()
        Try
            ' The permission check comes first so the F5 shortcut obeys the same rule as the
            ' disabled Print button.
            If mCanprint = False Then Exit Sub
            Dim rep As New StiReport
            Dim MyCommand As New OleDb.OleDbCommand
            Dim SqlCommand As String
            Dim MyDataAdapter As OleDb.OleDbDataAdapter
            Dim MyDataAdapter1 As OleDb.OleDbDataAdapter
            Dim Myds As DataSet
            Dim Myds1 As DataSet
            Dim RepName As String
            Dim Cri As String
            Dim MyDatareaderArc As OleDb.OleDbDataReader
            Dim TabName As String
            Dim TabTable As DataTable
            Dim Datatablerow As DataRow
            Dim iRow As Integer
            Dim Datatablerow1 As DataRow
            Dim iRow1 As Integer
            Dim Datatablerow2 As DataRow
            Dim iRow2 As Integer
            Dim Datatablerow3 As DataRow
            Dim iRow3 As Integer
            ' The wait cursor is reset in the Finally block, so it is restored on every exit,
            ' including the Exit Sub branches for empty results.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Product-type mode. ShowData first checks the typed code and refreshes LabelDes for
            ' the condition text, and clears the code if it is not found.
            If RadioButton1.Checked = True Then 'ประเภท
                If TxtCodebegin.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ' ShowData closes myConn when it finishes, which is why the connection is
                    ' opened again just below before any query runs.
                    ShowData(TxtCodebegin.Text)
                End If
                RepName = myReportPath & "\Rep_electronicstockbycode.mrt"
                With myConn
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' Builds the table that is sent to the report. Its columns are all of Electronic's
                ' plus Artitles and Arnames, both aliased from Electronic_part, and Arnames
                ' receives the customer name below. Only rows whose serial is the literal 'Blank'
                ' are loaded, so before the loop the table holds only those rows.
                SqlCommand = " Select  Electronic.* , Electronic_part As Artitles, Electronic_part As Arnames  "
                SqlCommand &= " From Electronic  Where Electronic_SN ='Blank'"
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, "Electronic")
                TabTable = Myds.Tables("Electronic")
                TabName = 1
                ' The report rows are filtered by exact product-type code and by stock status, and
                ' sorted by serial number so the report lists them in that order.
                SqlCommand = "Select  * From Electronic    "
                SqlCommand &= " Where Electronic_code =? "
                SqlCommand &= " And Electronic_stock =? "
                SqlCommand &= " Order By Electronic_SN"
                MyDataAdapter1 = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_code", TxtCodebegin.Text)
                ' Only the first character of the combo text is passed, so an item whose text
                ' begins with "N" filters on Electronic_stock = 'N'.
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                Myds1 = New DataSet
                MyDataAdapter1.Fill(Myds1, "Electronic")
                ' The rows are shown in the grid and then read back through the grid's focused
                ' row. The loop relies on the grid showing them in the order Myds1 holds them.
                GridControl.DataSource = Myds1.Tables("Electronic")
                GridView.MoveFirst()
                ' RowCount is read once when the loop starts. Each pass copies the focused row and
                ' then calls MoveNext, so pass 0 copies the first row and pass RowCount-1 copies
                ' the last.
                For iRow = 0 To GridView.RowCount - 1
                    Datatablerow = TabTable.NewRow
                    Datatablerow("Electronic_SN") = GridView.GetFocusedRowCellValue("Electronic_SN")
                    Datatablerow("Electronic_part") = GridView.GetFocusedRowCellValue("Electronic_part")
                    Datatablerow("Electronic_brand") = GridView.GetFocusedRowCellValue("Electronic_brand")
                    Datatablerow("Electronic_model") = GridView.GetFocusedRowCellValue("Electronic_model")
                    Datatablerow("Electronic_color") = GridView.GetFocusedRowCellValue("Electronic_color")
                    Datatablerow("Electronic_other") = GridView.GetFocusedRowCellValue("Electronic_other")
                    Datatablerow("Electronic_status") = GridView.GetFocusedRowCellValue("Electronic_status")
                    Datatablerow("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Datatablerow("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    ' ARCardtype "1" takes the customer name from Arcardhead; any other value,
                    ' including null (which the "" & turns into ""), uses Loancardhead. Both match
                    ' Contractno against the row's Refproduct.
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        SqlCommand = "Select  *  From Arcardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            ' Convert.ToString turns a null Refproduct into an empty string, so
                            ' the query runs and simply finds no contract.
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            ' Title and name are joined with one space. For example, title "Mr."
                            ' and name "Somchai" give "Mr. Somchai", and a contract that is not
                            ' found gives "".
                            Datatablerow("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow("Arnames") = ""
                        End If
                        MyDatareaderArc.Close()
                    Else
                        SqlCommand = "Select  *  From Loancardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow("Arnames") = ""
                        End If
                    End If
                    MyDatareaderArc.Close()
                    Datatablerow("Electronic_cost") = GridView.GetFocusedRowCellValue("Electronic_cost")
                    Datatablerow("Electronic_price") = GridView.GetFocusedRowCellValue("Electronic_price")
                    Datatablerow("Electronic_stock") = GridView.GetFocusedRowCellValue("Electronic_stock")
                    Datatablerow("Electronic_locationdes") = GridView.GetFocusedRowCellValue("Electronic_locationdes")
                    TabTable.Rows.Add(Datatablerow)
                    GridView.MoveNext()
                Next
                ' The table is looked up by name from here on.
                TabName = "Electronic"
                ' The condition text shows the code, its description and the full combo text. With
                ' code "TV", description "Television" and status "N", the report shows the type as
                ' "TV-Television" followed by the status "N".
                Cri = "ประเภทสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & "      "
                Cri &= "สถานะการตัดสต๊อก : " & ComboElectronic_stock.Text & " "
                ' Counts the rows in the report table in Myds, not in Myds1. An empty result shows
                ' a message and exits, and the Finally block still restores the cursor.
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' The template's embedded script is compiled as Visual Basic, and the variables
                ' below are assigned only after Compile, on the compiled report.
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                ' RegData makes the Electronic table in Myds available to the report by its table
                ' name, so the .mrt file must expect a source named Electronic with the copied
                ' columns and Arnames.
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()

            End If
            ' Brand mode. It follows the same steps as product-type mode, but filters on
            ' Electronic_brandcode and uses the brand report template.
            If RadioButton2.Checked = True Then 'ยี่ห้อ
                If TxtCodebegin.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ShowData(TxtCodebegin.Text)
                End If
                RepName = myReportPath & "\Rep_electronicstockbybrand.mrt"
                With myConn
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With
                SqlCommand = " Select  Electronic.* , Electronic_part As Artitles, Electronic_part As Arnames  "
                SqlCommand &= " From Electronic  Where Electronic_SN ='Blank'"
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, "Electronic")
                TabTable = Myds.Tables("Electronic")
                TabName = 1
                SqlCommand = "Select  * From Electronic    "
                ' The brand filter is an exact match on the brand code that ShowData has just
                ' checked against Electronic_brand.
                SqlCommand &= " Where Electronic_brandcode =? "
                SqlCommand &= " And Electronic_stock =? "
                SqlCommand &= " Order By Electronic_SN"
                MyDataAdapter1 = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_brandcode", TxtCodebegin.Text)
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                Myds1 = New DataSet
                MyDataAdapter1.Fill(Myds1, "Electronic")
                GridControl.DataSource = Myds1.Tables("Electronic")
                GridView.MoveFirst()
                ' Same copy loop as product-type mode: each grid row becomes one report row, with
                ' Arnames looked up from Arcardhead or Loancardhead by ARCardtype.
                For iRow1 = 0 To GridView.RowCount - 1
                    Datatablerow1 = TabTable.NewRow
                    Datatablerow1("Electronic_SN") = GridView.GetFocusedRowCellValue("Electronic_SN")
                    Datatablerow1("Electronic_part") = GridView.GetFocusedRowCellValue("Electronic_part")
                    Datatablerow1("Electronic_brand") = GridView.GetFocusedRowCellValue("Electronic_brand")
                    Datatablerow1("Electronic_model") = GridView.GetFocusedRowCellValue("Electronic_model")
                    Datatablerow1("Electronic_color") = GridView.GetFocusedRowCellValue("Electronic_color")
                    Datatablerow1("Electronic_other") = GridView.GetFocusedRowCellValue("Electronic_other")
                    Datatablerow1("Electronic_status") = GridView.GetFocusedRowCellValue("Electronic_status")
                    Datatablerow1("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Datatablerow1("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    ' Same customer-name choice as in type mode: type "1" reads Arcardhead,
                    ' anything else reads Loancardhead.
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        SqlCommand = "Select  *  From Arcardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow1("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow1("Arnames") = ""
                        End If
                        MyDatareaderArc.Close()
                    Else
                        SqlCommand = "Select  *  From Loancardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow1("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow1("Arnames") = ""
                        End If
                    End If
                    MyDatareaderArc.Close()
                    Datatablerow1("Electronic_cost") = GridView.GetFocusedRowCellValue("Electronic_cost")
                    Datatablerow1("Electronic_price") = GridView.GetFocusedRowCellValue("Electronic_price")
                    Datatablerow1("Electronic_stock") = GridView.GetFocusedRowCellValue("Electronic_stock")
                    Datatablerow1("Electronic_locationdes") = GridView.GetFocusedRowCellValue("Electronic_locationdes")
                    TabTable.Rows.Add(Datatablerow1)
                    GridView.MoveNext()
                Next
                TabName = "Electronic"
                ' The condition text shows the brand code and description and the chosen stock
                ' status.
                Cri = "ยี่ห้อสินค้า : " & TxtCodebegin.Text & "-" & LabelDes.Text & "      "
                Cri &= "สถานะการตัดสต๊อก : " & ComboElectronic_stock.Text & " "
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()
            End If
            ' Model mode uses Txtmodel instead of a code box and has no lookup step, so no
            ' ShowData call comes before the queries.
            If RadioButton3.Checked = True Then 'รุ่น
                RepName = myReportPath & "\Rep_electronicstockbymodel.mrt"
                With myConn
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With
                SqlCommand = " Select  Electronic.* , Electronic_part As Artitles, Electronic_part As Arnames  "
                SqlCommand &= " From Electronic  Where Electronic_SN ='Blank'"
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, "Electronic")
                TabTable = Myds.Tables("Electronic")
                TabName = 1
                SqlCommand = "Select  * From Electronic    "
                ' Model matching is a substring match, not an exact one, and it is still combined
                ' with the stock-status filter.
                SqlCommand &= " Where Electronic_model Like ? "
                SqlCommand &= " And Electronic_stock =? "
                SqlCommand &= " Order By Electronic_SN"
                MyDataAdapter1 = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                ' The typed text is wrapped in % wildcards, so "A5" becomes "%A5%" and matches any
                ' model containing A5. An empty box gives "%%", which matches every non-null
                ' model.
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_model", "%" & Txtmodel.Text & "%")
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                Myds1 = New DataSet
                MyDataAdapter1.Fill(Myds1, "Electronic")
                GridControl.DataSource = Myds1.Tables("Electronic")
                GridView.MoveFirst()
                For iRow2 = 0 To GridView.RowCount - 1
                    Datatablerow2 = TabTable.NewRow
                    Datatablerow2("Electronic_SN") = GridView.GetFocusedRowCellValue("Electronic_SN")
                    Datatablerow2("Electronic_part") = GridView.GetFocusedRowCellValue("Electronic_part")
                    Datatablerow2("Electronic_brand") = GridView.GetFocusedRowCellValue("Electronic_brand")
                    Datatablerow2("Electronic_model") = GridView.GetFocusedRowCellValue("Electronic_model")
                    Datatablerow2("Electronic_color") = GridView.GetFocusedRowCellValue("Electronic_color")
                    Datatablerow2("Electronic_other") = GridView.GetFocusedRowCellValue("Electronic_other")
                    Datatablerow2("Electronic_status") = GridView.GetFocusedRowCellValue("Electronic_status")
                    Datatablerow2("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Datatablerow2("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        SqlCommand = "Select  *  From Arcardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow2("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow2("Arnames") = ""
                        End If
                        MyDatareaderArc.Close()
                    Else
                        SqlCommand = "Select  *  From Loancardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow2("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow2("Arnames") = ""
                        End If
                    End If
                    MyDatareaderArc.Close()
                    Datatablerow2("Electronic_cost") = GridView.GetFocusedRowCellValue("Electronic_cost")
                    Datatablerow2("Electronic_price") = GridView.GetFocusedRowCellValue("Electronic_price")
                    Datatablerow2("Electronic_stock") = GridView.GetFocusedRowCellValue("Electronic_stock")
                    Datatablerow2("Electronic_locationdes") = GridView.GetFocusedRowCellValue("Electronic_locationdes")
                    TabTable.Rows.Add(Datatablerow2)
                    GridView.MoveNext()
                Next
                TabName = "Electronic"
                ' Only the model text typed by the user appears in the condition, with no
                ' description.
                Cri = "รุ่นสินค้า : " & Txtmodel.Text & "      "
                Cri &= "สถานะการตัดสต๊อก : " & ComboElectronic_stock.Text & " "
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()
            End If
            ' Location mode. It checks both codes first, and its report data comes straight from
            ' one query, with no copy loop and no customer name.
            If RadioButton4.Checked = True Then 'สถานที่เก็บ
                If TxtCodebegin.Text = "" Then
                    LabelDes.Text = ""
                Else
                    ShowData(TxtCodebegin.Text)
                End If
                ' ShowData1 checks the product type in TxtCodeend and clears it if not found, so
                ' an unknown type leads to an empty filter value below.
                If TxtCodeend.Text = "" Then
                    LabelDes1.Text = ""
                Else
                    ShowData1(TxtCodeend.Text)
                End If
                RepName = myReportPath & "\Rep_electronicstockbylocation.mrt"
                ' This mode ignores the stock-status combo, which is hidden here, and always
                ' reports rows whose Electronic_stock is 'N'.
                SqlCommand = "Select * From Electronic "
                SqlCommand &= " Where Electronic_locationcode =? "
                SqlCommand &= " And Electronic_code =? "
                ' Both the location code and the product-type code are exact matches, so leaving
                ' either box empty filters on an empty value rather than on all values.
                SqlCommand &= " And Electronic_stock = 'N' "
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
                Cri = "สถานที่เก็บ : " & TxtCodebegin.Text & "-" & LabelDes.Text & "      "
                Cri &= "ประเภทสินค้า : " & TxtCodeend.Text & "-" & LabelDes1.Text & " "
                ' DataAdapter.Fill opens a closed connection itself and closes it again, so this
                ' query runs whether or not the lookups above left myConn closed.
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Electronic_locationcode", TxtCodebegin.Text)
                MyDataAdapter.SelectCommand.Parameters.AddWithValue("@Electronic_code", TxtCodeend.Text)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, TabName)
                ' Here the emptiness check is on the rows returned by the query itself.
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()
            End If
            ' Serial-number mode. It uses a range of serials, does no stock-status filtering, and
            ' uses the same copy loop with customer names as the type and brand modes.
            If RadioButton5.Checked = True Then 'หมายเลขเครื่อง
                RepName = myReportPath & "\Rep_electronicstockbySN.mrt"
                With myConn
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With
                SqlCommand = " Select  Electronic.* , Electronic_part As Artitles, Electronic_part As Arnames  "
                SqlCommand &= " From Electronic  Where Electronic_SN ='Blank'"
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, "Electronic")
                TabTable = Myds.Tables("Electronic")
                TabName = 1
                SqlCommand = "Select  * From Electronic    "
                ' Between is inclusive at both ends and compares serials as text. For example,
                ' "A100" to "A200" includes "A150" and also "A1000", because text order compares
                ' character by character.
                SqlCommand &= " Where Electronic_SN Between ? And ? "
                SqlCommand &= " Order By Electronic_SN"
                MyDataAdapter1 = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                ' OLE DB parameters are bound by position, so the start serial must be added
                ' before the end serial to match the two markers in order.
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@SNBegin", TxtCodebegin.Text)
                MyDataAdapter1.SelectCommand.Parameters.AddWithValue("@SNEnd", TxtCodeend.Text)
                Myds1 = New DataSet
                MyDataAdapter1.Fill(Myds1, "Electronic")
                GridControl.DataSource = Myds1.Tables("Electronic")
                GridView.MoveFirst()
                ' Same row copy as the earlier modes, with the customer name taken from Arcardhead
                ' or Loancardhead.
                For iRow3 = 0 To GridView.RowCount - 1
                    Datatablerow3 = TabTable.NewRow
                    Datatablerow3("Electronic_SN") = GridView.GetFocusedRowCellValue("Electronic_SN")
                    Datatablerow3("Electronic_part") = GridView.GetFocusedRowCellValue("Electronic_part")
                    Datatablerow3("Electronic_brand") = GridView.GetFocusedRowCellValue("Electronic_brand")
                    Datatablerow3("Electronic_model") = GridView.GetFocusedRowCellValue("Electronic_model")
                    Datatablerow3("Electronic_color") = GridView.GetFocusedRowCellValue("Electronic_color")
                    Datatablerow3("Electronic_other") = GridView.GetFocusedRowCellValue("Electronic_other")
                    Datatablerow3("Electronic_status") = GridView.GetFocusedRowCellValue("Electronic_status")
                    Datatablerow3("Refproduct") = GridView.GetFocusedRowCellValue("Refproduct")
                    Datatablerow3("ARCardtype") = GridView.GetFocusedRowCellValue("ARCardtype")
                    If "" & GridView.GetFocusedRowCellValue("ARCardtype") = "1" Then
                        SqlCommand = "Select  *  From Arcardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow3("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow3("Arnames") = ""
                        End If
                        MyDatareaderArc.Close()
                    Else
                        SqlCommand = "Select  *  From Loancardhead "
                        SqlCommand &= " Where Contractno=? "
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = SqlCommand
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", Convert.ToString(GridView.GetFocusedRowCellValue("Refproduct")))
                            MyDatareaderArc = .ExecuteReader
                        End With
                        MyDatareaderArc.Read()
                        If MyDatareaderArc.HasRows Then
                            Datatablerow3("Arnames") = MyDatareaderArc.Item("Artitle") & " " & MyDatareaderArc.Item("Arname")
                        Else
                            Datatablerow3("Arnames") = ""
                        End If
                    End If
                    MyDatareaderArc.Close()
                    Datatablerow3("Electronic_cost") = GridView.GetFocusedRowCellValue("Electronic_cost")
                    Datatablerow3("Electronic_price") = GridView.GetFocusedRowCellValue("Electronic_price")
                    Datatablerow3("Electronic_stock") = GridView.GetFocusedRowCellValue("Electronic_stock")
                    Datatablerow3("Electronic_locationdes") = GridView.GetFocusedRowCellValue("Electronic_locationdes")
                    TabTable.Rows.Add(Datatablerow3)
                    GridView.MoveNext()
                Next
                TabName = "Electronic"
                ' The condition text shows the typed start and end serials as entered, since
                ' serials are not checked against any table.
                Cri = "ตั้งแต่หมายเลข : " & TxtCodebegin.Text & "      "
                Cri &= "ถึงหมายเลข : " & TxtCodeend.Text & " "
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()
            End If
            ' Summary mode takes no user input. It totals items still marked 'N' in stock for each
            ' product and attribute combination.
            If RadioButton6.Checked = True Then 'รวมทั้งหมด
                RepName = myReportPath & "\Rep_electronicstockbyall.mrt"
                ' Each group is one combination of code, part, brand code, brand, model and
                ' colour. Cost and price are summed over the group, and Cal_Code counts its rows.
                ' For example, three matching items costing 100 each give Electronic_cost 300 and
                ' Cal_Code 3.
                SqlCommand = "Select Electronic_code, Electronic_part, Electronic_brandcode, Electronic_brand, "
                SqlCommand &= " Electronic_model, Electronic_color,SUM(Electronic_cost) AS Electronic_cost, SUM(Electronic_price) AS Electronic_price, "
                SqlCommand &= " COUNT(Electronic_code) AS Cal_Code FROM  Electronic "
                SqlCommand &= " Where Electronic_stock = 'N' "
                SqlCommand &= " Group By Electronic_code,Electronic_part,Electronic_brandcode,Electronic_brand,Electronic_model,Electronic_color"
                SqlCommand &= " Order By Electronic_code"
                TabName = "Electronic"
                ' No filter applies in this mode, so the condition text is a single space.
                Cri = " "
                MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
                Myds = New DataSet
                MyDataAdapter.Fill(Myds, TabName)
                If Myds.Tables(TabName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                rep.ScriptLanguage = StiReportLanguageType.Vb
                rep.Load(RepName)
                rep.Compile()
                rep("Companyname") = myCompanyName
                rep("Printname") = myUserName
                rep("ShowCondition") = Cri
                rep.RegData(Myds)
                rep.Show()
                myConn.Close()
            End If

        Catch ex As Exception
            ' Errors from any mode are reported here; the connection is closed in the Finally
            ' block.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs after every path, including the early Exit Sub calls in the Try block, so the
            ' cursor and connection are always restored.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer on the template for the checked mode. In every mode the data
    ''' is the whole Electronic table in serial order, registered as Electronic. Unlike PrintData,
    ''' it does not add Arnames or build the summary columns, and it does not compile the report or
    ''' set its variables.
    ''' </summary>
    Private Sub DesignReport()
        Dim rep As StiReport

        Dim RepName As String
        Dim SqlCommand As String
        Dim TabName As String
        Dim MyDataAdapter As OleDb.OleDbDataAdapter
        Dim Myds As DataSet
        ' The flag is checked before the report object is created or the connection is touched, so
        ' the F6 shortcut obeys the same rule as the disabled Design button.
        If mCandesign = False Then
            Exit Sub
        End If
        rep = New StiReport

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each branch chooses only the template file. The query and table name are the same in
            ' every mode.
            If RadioButton1.Checked = True Then   'ประเภท
                RepName = myReportPath & "\Rep_electronicstockbycode.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton2.Checked = True Then   'ยี่ห้อ
                RepName = myReportPath & "\Rep_electronicstockbybrand.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton3.Checked = True Then   'รุ่น
                RepName = myReportPath & "\Rep_electronicstockbymodel.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton4.Checked = True Then   'สถานที่เก็บ
                RepName = myReportPath & "\Rep_electronicstockbylocation.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton5.Checked = True Then   'หมายเลขเครื่อง
                RepName = myReportPath & "\Rep_electronicstockbySN.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton5.Checked = True Then   'หมายเลขเครื่อง
                RepName = myReportPath & "\Rep_electronicstockbySN.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            If RadioButton6.Checked = True Then   'รวมทั้งหมด
                RepName = myReportPath & "\Rep_electronicstockbyall.mrt"
                SqlCommand = "Select * From Electronic"
                SqlCommand &= " Order By Electronic_SN"
                TabName = "Electronic"
            End If
            ' The adapter runs on the connection opened above, and its result becomes the
            ' designer's data source.
            MyDataAdapter = New OleDb.OleDbDataAdapter(SqlCommand, myConn)
            Myds = New DataSet
            MyDataAdapter.Fill(Myds, TabName)
            rep.ScriptLanguage = StiReportLanguageType.Vb
            ' Load reads the .mrt file from myReportPath. A missing file raises an exception,
            ' which the Catch block reports as a warning.
            rep.Load(RepName)
            rep.RegData(Myds)
            ' Design opens the Stimulsoft designer on the loaded template with the registered
            ' data, so the fields of Electronic can be used while editing it.
            rep.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads this user's row from Permission for this form and copies its three flags into the
    ''' fields. It also disables the Print and Design toolbar buttons when those rights are False.
    ''' With no row, nothing changes and all three flags stay True.
    ''' </summary>
    Private Sub CleckPermission()
        Dim Sql As String
        Dim MydrUser As OleDb.OleDbDataReader
        Dim MyCommand As New OleDb.OleDbCommand
        Dim FormName As String
        ' The form's Name property is the key matched against Formname, so renaming the form
        ' changes which permission row applies.
        FormName = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Permission Where Personcode=? "
            Sql &= "And Formname=?"
            With MyCommand
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always has a value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", FormName)
                MydrUser = .ExecuteReader
            End With
            MydrUser.Read()
            ' Only the first matching row is used. The three columns are assigned to Boolean
            ' fields, so their values must convert to Boolean.
            If MydrUser.HasRows Then
                mCanopen = MydrUser.Item("Canopen")
                mCanprint = MydrUser.Item("Canprint")
                mCandesign = MydrUser.Item("Candesign")
                ' Disabling the buttons only blocks the toolbar; the keyboard shortcuts still
                ' reach PrintData and DesignReport, which check the same flags.
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
                ' When Canopen is False the only effect here is to close the connection; the form
                ' stays open.
                If mCanopen = False Then
                    myConn.Close()
                End If

            End If
            ' Closes the connection on every successful path, whether or not a row was found.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Product-type mode. It shows the code box and seek button, puts the stock-status combo in the
    ''' second row set to its first item, and clears both code boxes.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ประเภทสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboElectronic_stock.Visible = True
        ComboElectronic_stock.SelectedIndex = 0
        Txtmodel.Visible = False
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ยี่ห้อสินค้า"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboElectronic_stock.Visible = True
        ComboElectronic_stock.SelectedIndex = 0
        Txtmodel.Visible = False
    End Sub

    ''' <summary>
    ''' Model mode. The code box is cleared and hidden, and Txtmodel is shown in its place, because
    ''' PrintData filters on Txtmodel.Text in this mode.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "รุ่นสินค้า"
        TxtCodebegin.Text = ""
        ' Txtmodel keeps any text it already had, so a model typed earlier is still used if this
        ' mode is chosen again.
        Txtmodel.Visible = True
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = True
        LabelEnd.Text = "สถานะการตัดสต๊อก"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboElectronic_stock.Visible = True
        ComboElectronic_stock.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Location mode. The first box holds a storage location and the second holds a product type.
    ''' The stock-status combo is hidden because the location query always uses status 'N'.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "สถานที่เก็บ"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        ' The second label is reused for product type, matching BtnSeekEnd_Click, which opens the
        ' product-type picker in this mode.
        LabelEnd.Text = "ประเภทสินค้า"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True
        ComboElectronic_stock.Visible = False
        Txtmodel.Visible = False
    End Sub

    ''' <summary>
    ''' Serial-range mode. Both boxes are shown as the start and end of the range, and the combo is
    ''' hidden because this mode does not filter on stock status.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่หมายเลข"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงหมายเลข"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True
        ComboElectronic_stock.Visible = False
        Txtmodel.Visible = False
    End Sub


    ''' <summary>
    ''' All-items mode needs no input, so every input is hidden. The label texts are still reset so
    ''' that another mode finds them in a known state.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LabelBegin.Visible = False
        LabelBegin.Text = "ตั้งแต่หมายเลข"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False
        LabelEnd.Text = "ถึงหมายเลข"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboElectronic_stock.Visible = False
        Txtmodel.Visible = False
    End Sub


    ''' <summary>
    ''' Closes the form, the same as the F9 shortcut in KeyDown.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
