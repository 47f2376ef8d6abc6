Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

''' <summary>
''' Holds application-wide settings, the logged-in user and a shared connection as public fields.
''' Its helpers format dates for SQL, pad running numbers, total contract balances and fines from
''' the database, spell amounts in Thai and English words, and search DevExpress grid rows. Every
''' field is shared by all callers, so a value set by one form is seen by the next.
''' </summary>
Module myModule
    ''' <summary>
    ''' Shared connection used by OpenPermission. That method closes it if open, reloads its
    ''' ConnectionString from myStrConn and reopens it, so myStrConn must be set first, and it
    ''' leaves the connection closed afterwards.
    ''' </summary>
    Public myConn As OleDb.OleDbConnection ' Connect Database
    Public myStrConn As String
    Public myFormcolor As String = "1"
    Public mySeekauto As String = "Y"
    Public myLogclear As Integer = 15
    ''' <summary>
    ''' Selects the date dialect. With 0, SeekDate emits #MM/dd/yyyy# and CheckDate returns
    ''' dd/MM/yyyy. With 1, SeekDate emits 'MM/dd/yyyy' and CheckDate returns MM/dd/yyyy. Any other
    ''' value makes both return an empty string.
    ''' </summary>
    Public myDatabasetype As Integer
    Public myCompanyName As String
    Public myCompanySName As String
    Public myCompanyAddr1 As String
    Public myCompanyAddr2 As String
    Public myCompanyTel As String
    Public myCompanyFax As String
    Public myCompanyMail As String
    Public myCompanyWeb As String
    Public myCompanyTax As String
    Public myCompanyReg As String
    Public myTaxrate As Decimal
    Public myRunDoc As String
    ''' <summary>
    ''' Width code for RunDigit: "3" through "7" pick the padded length. Any other value, including
    ''' Nothing, makes RunDigit return "000".
    ''' </summary>
    Public myRunDigit As String
    Public myClearText As String
    Public mySetTax As String
    Public myFilepath As String = ""
    Public myVersion As String = "SS"
    Public myXFile As String = "nssf.dll"
    ''' <summary>
    ''' Built once when the module initializes, from the value myVersion has at that moment ("NSF"
    ''' &amp; "SS" gives "NSFSS"). Assigning myVersion later does not change it.
    ''' </summary>
    Public mySID As String = "NSF" & myVersion
    ''' <summary>
    ''' Grace days subtracted from the day count in CalcFine and CalcFineByItem. With 3, an
    ''' installment only draws a fine from the fourth day after its Dateline.
    ''' </summary>
    Public myDayadj As Integer
    Public myFinetype As String
    Public myDatebegin As Date
    Public myFormParameterStrA As String
    Public myFormParameterStrB As String
    Public myFormParameterStrC As String
    Public myFormParameterDecA As Decimal
    Public myFormParameterDecB As Decimal

    ''' <summary>
    ''' myUserCode is the Personcode that OpenPermission matches against the Permission table;
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Public myUserCode, myUserName As String ' ข้อมูลผู้ใช้ในการล็อกอิน
    Public myReportPath As String
    Public myActivate, mySN As String

    ''' <summary>
    ''' Builds the current time as a zero-padded 24-hour "HH:mm" string, e.g. 9:05 gives "09:05".
    ''' </summary>
    Public Function Timenow() As String
        Dim strHours, strMinutes As String
        If Now.Hour < 10 Then
            strHours = "0" & Now.Hour
        Else
            strHours = Now.Hour
        End If
        If Now.Minute < 10 Then
            strMinutes = "0" & Now.Minute
        Else
            strMinutes = Now.Minute
        End If
        Timenow = strHours & ":" & strMinutes
    End Function

    ''' <summary>
    ''' Looks up an open form by its Name property. The first match gets focus and True is returned;
    ''' False is returned when no open form matches.
    ''' </summary>
    Public Function CheckForm(ByVal FrmName As String) As Boolean
        CheckForm = False
        Dim Frm As Form
        For Each Frm In My.Application.OpenForms
            If Frm.Name = FrmName Then
                CheckForm = True
                Frm.Focus()
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the Canopen value of the Permission row for myUserCode and the given form name. The
    ''' result is set to True before any query, so it stays True when no row matches and also when
    ''' an exception is caught after the warning message.
    ''' </summary>
    Public Function OpenPermission(ByVal FrmNamePermission As String) As Boolean
        Dim myReader As OleDb.OleDbDataReader
        Dim myComm As New OleDb.OleDbCommand
        OpenPermission = True
        Try
            With myConn
                ' ConnectionString can only be changed on a closed connection, so an open myConn
                ' is closed before being reloaded from myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim strSQL As String
            strSQL = "Select * From Permission Where Personcode=? "
            strSQL = strSQL & "And Formname=?"

            With myComm
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                ' OleDb binds ? placeholders by position, not by name, so these must be added in
                ' the order Personcode then Formname. If() sends an empty string instead of
                ' Nothing.
                .Parameters.AddWithValue("?", If(myUserCode, ""))
                .Parameters.AddWithValue("?", If(FrmNamePermission, ""))
            End With
            myReader = myComm.ExecuteReader
            ' Read moves to the first row, and HasRows then tells whether that row exists; only
            ' the first matching row is consulted.
            myReader.Read()
            If myReader.HasRows Then
                ' Canopen is converted to Boolean by late binding. A DBNull value here raises an
                ' exception, which the Catch turns into a True result.
                OpenPermission = myReader("Canopen")
            End If
            myReader.Close()
            ' The shared connection is closed again here, so callers must not expect myConn to
            ' stay open after this call.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Formats a date as text, picking the layout from myDatabasetype. Format yields dd/MM/yyyy in
    ''' the current calendar, and the pieces are cut at fixed positions 1, 4 and 7, which assumes
    ''' one-character separators. Years above 2500 are taken as Buddhist Era and reduced by 543, but
    ''' only type 1 uses the reduced year: 5 March 2567 BE gives "05/03/2567" for type 0 and
    ''' "03/05/2024" for type 1.
    ''' </summary>
    Public Function CheckDate(ByVal inputDate As Date) As String
        Dim itmStr As String
        itmStr = Format(inputDate, "dd/MM/yyyy")
        Dim date_dd, date_mm, date_yyyy As String
        Dim date_yyyy_int As Integer
        date_dd = Mid(itmStr, 1, 2)
        date_mm = Mid(itmStr, 4, 2)
        date_yyyy = Mid(itmStr, 7, 4)
        date_yyyy_int = CInt(date_yyyy)
        If date_yyyy_int > 2500 Then date_yyyy_int = date_yyyy_int - 543
        If myDatabasetype = 0 Then
            Return date_dd & "/" & date_mm & "/" & date_yyyy
        ElseIf myDatabasetype = 1 Then
            Return date_mm & "/" & date_dd & "/" & date_yyyy_int
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds a date literal to be concatenated into SQL text. Type 0 wraps month/day/year in #
    ''' signs and type 1 in single quotes, both using the Gregorian year after the 543 Buddhist Era
    ''' adjustment; 5 March 2024 under type 0 gives #03/05/2024#. CalcFine, CalcItem and
    ''' CalcPaymoney splice this text into their filters.
    ''' </summary>
    Public Function SeekDate(ByVal inputDate As Date) As String
        Dim itmStr As String
        itmStr = Format(inputDate, "dd/MM/yyyy")
        Dim date_dd, date_mm, date_yyyy As String
        Dim date_yyyy_int As Integer
        date_dd = Mid(itmStr, 1, 2)
        date_mm = Mid(itmStr, 4, 2)
        date_yyyy = Mid(itmStr, 7, 4)
        date_yyyy_int = CInt(date_yyyy)
        If date_yyyy_int > 2500 Then date_yyyy_int = date_yyyy_int - 543
        If myDatabasetype = 0 Then
            Return "#" & date_mm & "/" & date_dd & "/" & date_yyyy_int & "#"
        ElseIf myDatabasetype = 1 Then
            Return "'" & date_mm & "/" & date_dd & "/" & date_yyyy_int & "'"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Left-pads a running number with zeros to the width in myRunDigit. Each block starts with the
    ''' widest padding, and each later If that passes overrides it, so width 4 with 42 goes "00042",
    ''' then "0042", and stops. Numbers already wider come back unpadded (12345 at width 4 stays
    ''' "12345"). A negative number gets the zeros in front of its sign, e.g. -5 at width 3 gives
    ''' "00-5".
    ''' </summary>
    Public Function RunDigit(ByVal inputDigit As Integer) As String
        ' Returned unchanged when myRunDigit is not one of "3" to "7".
        Dim myDigit As String = "000"

        If myRunDigit = "3" Then
            myDigit = "00" & inputDigit
            If inputDigit > 9 Then myDigit = "0" & inputDigit
            If inputDigit > 99 Then myDigit = inputDigit
        End If
        If myRunDigit = "4" Then
            myDigit = "000" & inputDigit
            If inputDigit > 9 Then myDigit = "00" & inputDigit
            If inputDigit > 99 Then myDigit = "0" & inputDigit
            If inputDigit > 999 Then myDigit = inputDigit
        End If
        If myRunDigit = "5" Then
            myDigit = "0000" & inputDigit
            If inputDigit > 9 Then myDigit = "000" & inputDigit
            If inputDigit > 99 Then myDigit = "00" & inputDigit
            If inputDigit > 999 Then myDigit = "0" & inputDigit
            If inputDigit > 9999 Then myDigit = inputDigit
        End If
        If myRunDigit = "6" Then
            myDigit = "00000" & inputDigit
            If inputDigit > 9 Then myDigit = "0000" & inputDigit
            If inputDigit > 99 Then myDigit = "000" & inputDigit
            If inputDigit > 999 Then myDigit = "00" & inputDigit
            If inputDigit > 9999 Then myDigit = "0" & inputDigit
            If inputDigit > 99999 Then myDigit = inputDigit
        End If
        If myRunDigit = "7" Then
            myDigit = "000000" & inputDigit
            If inputDigit > 9 Then myDigit = "00000" & inputDigit
            If inputDigit > 99 Then myDigit = "0000" & inputDigit
            If inputDigit > 999 Then myDigit = "000" & inputDigit
            If inputDigit > 9999 Then myDigit = "00" & inputDigit
            If inputDigit > 99999 Then myDigit = "0" & inputDigit
            If inputDigit > 999999 Then myDigit = inputDigit
        End If
        Return myDigit
    End Function

    ''' <summary>
    ''' Computes the fine owed on a contract at Chkdate. It loads the rates from the first
    ''' Fineformula row, then walks the contract's unpaid (Status N) installments due on or before
    ''' Chkdate in Dateline order, letting each overdue installment's Finetype set the amount. The
    ''' connection belongs to the caller: it is opened if closed and left open. A blank contract
    ''' number returns 0, and any exception shows a warning and returns 0.
    ''' </summary>
    Public Function CalcFine(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcFine = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim myFinetype1 As Decimal = 0
            Dim myFinetype2 As Decimal = 0
            Dim myFinetype3 As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select * From Fineformula  "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            ' With no Fineformula row the three rates stay 0, so every fine type except 4 yields
            ' 0.
            If myReader.HasRows Then
                myFinetype1 = myReader("Finetype1")
                myFinetype2 = myReader("Finetype2")
                myFinetype3 = myReader("Finetype3")
            End If
            myReader.Close()
            Dim CalcFinetype As String
            Dim paydue, realpaydue, amntdue As Decimal
            Dim paymoney As Decimal
            Dim daydue, item As Integer
            Dim paydue_date As Date

            Dim testdata As DataSet
            Dim da As OleDb.OleDbDataAdapter
            Dim MyTable As DataTable
            ' The contract number goes in as an OleDb parameter, while the date is spliced in as
            ' text from SeekDate, so its format follows myDatabasetype.
            sqlStr = "Select * From View_arcard " & _
                "  Where ContractNo = ?" & _
                " And  Dateline <=  " & SeekDate(Chkdate) & _
                " And Status = 'N' Order By Dateline "
            da = New OleDb.OleDbDataAdapter(sqlStr, myConnChk)
            da.SelectCommand.Parameters.AddWithValue("?", ChkContractNo)
            testdata = New DataSet
            testdata.Clear()
            da.Fill(testdata, "View_card")
            MyTable = testdata.Tables("View_card")
            paymoney = 0
            paydue = 0
            realpaydue = 0
            amntdue = 0
            item = 0
            Dim currentRow As DataRow
            ' item counts every row in Dateline order, overdue or not, so it is the row's 1-based
            ' position; fine types 2 to 4 scale with that position.
            For RowID As Integer = 0 To MyTable.Rows.Count - 1
                item = item + 1
                currentRow = MyTable.Rows(RowID)
                paymoney = MyTable.Rows(RowID).Item("Paymoney")
                CalcFinetype = MyTable.Rows(RowID).Item("Finetype")
                paydue_date = MyTable.Rows(RowID).Item("Dateline")
                ' A positive DateDiff means Chkdate is after the Dateline. After the myDayadj
                ' grace days are subtracted, only rows with more than myDayadj days elapsed count
                ' as overdue.
                daydue = DateDiff("d", paydue_date, Chkdate) - myDayadj
                If daydue > 0 Then
                    ' Type 1 compounds: each overdue installment adds rate1 percent of its own
                    ' amount plus the fine already accumulated. With rate 2 and two overdue
                    ' installments of 1000, the first adds 20 and the second adds (1000 + 20) × 2
                    ' / 100 = 20.4, giving 40.4.
                    If CalcFinetype = "1" Then
                        '' Fixed By Formula ///
                        paydue = (paymoney + realpaydue) * myFinetype1 / 100
                        amntdue = paydue + realpaydue
                        realpaydue = paydue + realpaydue
                    End If
                    ' Types 2, 3 and 4 replace amntdue rather than add to it, so the result
                    ' reflects the last overdue row only. Type 2 with rate 50 on the third row
                    ' gives 150. Type 3 with amount 1000, position 3 and rate 2 gives 60. Type 4
                    ' gives amount × position / 100, e.g. 30 for 1000 at position 3.
                    If CalcFinetype = "2" Then amntdue = myFinetype2 * item
                    If CalcFinetype = "3" Then amntdue = (paymoney * item * myFinetype3) / 100
                    If CalcFinetype = "4" Then amntdue = (paymoney * item) / 100
                End If
            Next

            ' The value from the last overdue row processed, or 0 when no row is overdue.
            CalcFine = amntdue
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcFine = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Applies the same fine rules as CalcFine, but to installments selected by Item number between
    ''' ChkBeginItem and ChkEndItem instead of by date. With Chkstatus "N" only unpaid rows are
    ''' included; with any other value, rows of every status are. Rows due after Chkdate are still
    ''' loaded but only count once Chkdate passes their Dateline by more than myDayadj days.
    ''' </summary>
    Public Function CalcFineByItem(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal ChkBeginItem As Decimal, ByVal ChkEndItem As Decimal, ByVal Chkstatus As String) As Decimal

        Try
            ' A zero bound, or an end bound below the begin bound, returns 0 without touching the
            ' database.
            If ChkBeginItem = 0 Then
                CalcFineByItem = 0 : Exit Function
            End If
            If ChkEndItem = 0 Then
                CalcFineByItem = 0 : Exit Function
            End If
            If ChkEndItem < ChkBeginItem Then
                CalcFineByItem = 0 : Exit Function
            End If
            If Trim(ChkContractNo).Length = 0 Then
                CalcFineByItem = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim myFinetype1 As Decimal = 0
            Dim myFinetype2 As Decimal = 0
            Dim myFinetype3 As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select * From Fineformula  "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                myFinetype1 = myReader("Finetype1")
                myFinetype2 = myReader("Finetype2")
                myFinetype3 = myReader("Finetype3")
            End If
            myReader.Close()
            Dim CalcFinetype As String
            Dim paydue, realpaydue, amntdue As Decimal
            Dim paymoney As Decimal
            Dim daydue, item As Integer
            Dim paydue_date As Date

            Dim testdata As DataSet
            Dim da As OleDb.OleDbDataAdapter
            Dim MyTable As DataTable
            ' The item bounds are written into the SQL text as numbers (1 and 3 give "Item Between
            ' 1 And 3"), while the contract number stays a positional parameter.
            If Chkstatus = "N" Then
                sqlStr = "Select * From View_arcard " & _
                "  Where ContractNo = ?" & _
                " And  Item Between " & ChkBeginItem & " And " & ChkEndItem & _
                " And Status = 'N' Order By Dateline "
            Else
                sqlStr = "Select * From View_arcard " & _
                "  Where ContractNo = ?" & _
                " And  Item Between " & ChkBeginItem & " And " & ChkEndItem & _
                " Order By Dateline "
            End If
            da = New OleDb.OleDbDataAdapter(sqlStr, myConnChk)
            da.SelectCommand.Parameters.AddWithValue("?", ChkContractNo)
            testdata = New DataSet
            testdata.Clear()
            da.Fill(testdata, "View_card")
            MyTable = testdata.Tables("View_card")
            paymoney = 0
            paydue = 0
            realpaydue = 0
            amntdue = 0
            item = 0
            Dim currentRow As DataRow
            ' Here too item is the position within the selected range, not the stored Item value,
            ' so a range starting at 5 still counts its first row as 1.
            For RowID As Integer = 0 To MyTable.Rows.Count - 1
                item = item + 1
                currentRow = MyTable.Rows(RowID)
                paymoney = MyTable.Rows(RowID).Item("Paymoney")
                CalcFinetype = MyTable.Rows(RowID).Item("Finetype")
                paydue_date = MyTable.Rows(RowID).Item("Dateline")
                daydue = DateDiff("d", paydue_date, Chkdate) - myDayadj
                If daydue > 0 Then
                    If CalcFinetype = "1" Then
                        '' Fixed By Formula ///
                        paydue = (paymoney + realpaydue) * myFinetype1 / 100
                        amntdue = paydue + realpaydue
                        realpaydue = paydue + realpaydue
                    End If
                    If CalcFinetype = "2" Then amntdue = myFinetype2 * item
                    If CalcFinetype = "3" Then amntdue = (paymoney * item * myFinetype3) / 100
                    If CalcFinetype = "4" Then amntdue = (paymoney * item) / 100

                End If
            Next
            CalcFineByItem = amntdue
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcFineByItem = 0
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Counts the contract's unpaid (Status N) installments with Dateline on or before Chkdate.
    ''' Count(*) returns one row, so HasRows is true whenever the query runs. An empty contract
    ''' number or an exception gives 0.
    ''' </summary>
    Public Function CalcItem(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Integer
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcItem = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim CountItem As Integer = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select Count(*) As CountItem From View_arcard " & _
            "  Where ContractNo = ?" & _
            " And  Dateline <=  " & SeekDate(Chkdate) & _
            " And Status = 'N' "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.AddWithValue("?", ChkContractNo)
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                CountItem = myReader("CountItem")
            End If
            myReader.Close()
            CalcItem = CountItem
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcItem = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Sums Paymoney of the contract's installments due on or before Chkdate. Chkstatus "N" limits
    ''' the sum to unpaid rows. Any other value limits it instead to rows whose Refdoctax is an
    ''' empty string, ignoring Status.
    ''' </summary>
    Public Function CalcPaymoney(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal Chkstatus As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcPaymoney = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim TotalPaymoney As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            If Chkstatus = "N" Then
                sqlStr = "Select Sum(Paymoney) As Paymoneys From View_arcard " & _
                "  Where ContractNo = ?" & _
                " And  Dateline <=  " & SeekDate(Chkdate) & _
                " And Status='N' "
            Else
                sqlStr = "Select Sum(Paymoney) As Paymoneys From View_arcard " & _
                "  Where ContractNo = ?" & _
                " And  Dateline <=  " & SeekDate(Chkdate) & _
                " And  Refdoctax =''"
            End If

            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.AddWithValue("?", ChkContractNo)
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                ' Sum over no rows returns NULL, which is mapped to 0 instead of failing the
                ' Decimal conversion.
                If IsDBNull(myReader("Paymoneys")) Then
                    TotalPaymoney = 0
                Else
                    TotalPaymoney = myReader("Paymoneys")
                End If
            End If
            myReader.Close()
            CalcPaymoney = TotalPaymoney
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcPaymoney = 0
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Totals the Total column of the contract's Status N rows in View_service. No rows, a NULL
    ''' sum, a blank contract number or an exception all give 0.
    ''' </summary>
    Public Function CalcService(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcService = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim Totalservice As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select Sum(Total) As Totalservice From View_service " & _
            "  Where ContractNo = ?" & _
            " And Status = 'N' "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.AddWithValue("?", ChkContractNo)
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                If IsDBNull(myReader("Totalservice")) Then
                    Totalservice = 0
                Else
                    Totalservice = myReader("Totalservice")
                End If

            End If
            myReader.Close()
            CalcService = Totalservice
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcService = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Totals Depositremain of the contract's Status N rows in Depositdetail. No rows, a NULL sum,
    ''' a blank contract number or an exception all give 0.
    ''' </summary>
    Public Function CalcDeposit(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcDeposit = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim Totaldeposit As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select Sum(Depositremain) As Totaldeposit From Depositdetail " & _
            "  Where ContractNo = ?" & _
            " And Status = 'N' "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.AddWithValue("?", ChkContractNo)
            End With

            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                If IsDBNull(myReader("Totaldeposit")) Then
                    Totaldeposit = 0
                Else
                    Totaldeposit = myReader("Totaldeposit")
                End If
            End If
            myReader.Close()
            CalcDeposit = Totaldeposit
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcDeposit = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Computes a reduction from two percentages. It picks an unpaid installment of the contract
    ''' and reads the Interres and Vat rates from the Reduce row with that Item. It then applies
    ''' them to that installment's Interres_remain and Tax_remain. The command object is reused for
    ''' all three queries, so its parameters are cleared before each one.
    ''' </summary>
    Public Function CalcReduceclose(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String) As Decimal
        '' สำหรับคำนวณเบี้ยปรับ ลดล้างบัญชี (ทั้งยอด)
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcReduceclose = 0 : Exit Function
            End If
            Dim myCmdOLE As New OleDb.OleDbCommand
            Dim TotalInterest As Decimal = 0
            Dim TotalFine As Decimal = 0
            Dim TotalReduce As Decimal = 0
            Dim ReduceInterest As Decimal = 0
            Dim ReduceFine As Decimal = 0
            Dim Maxitem As Decimal = 0
            Dim InteresRate As Decimal = 0
            Dim VatRate As Decimal = 0
            Dim sqlStr As String
            Dim myReader As OleDb.OleDbDataReader
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sqlStr = "Select * From View_arcard" & _
            " Where ContractNo = ?" & _
            " And Status = 'N' Order By Item"
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.Clear()
                .Parameters.AddWithValue("?", ChkContractNo)
            End With
            ' Rows are ordered by Item ascending and only the first is read, so Maxitem receives
            ' the smallest unpaid Item; it stays 0 when the contract has none.
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                Maxitem = myReader("Item")
            End If
            myReader.Close()

            '' Get From Reduce
            sqlStr = "Select * From Reduce Where Item=" & Maxitem & " "
            ' This query has no placeholder, so the parameter list is cleared and Maxitem is
            ' written into the text instead.
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.Clear()
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            ' A missing Reduce row or NULL rates leave the percentages at 0, which makes the
            ' matching part of the result 0.
            If myReader.HasRows Then
                If IsDBNull(myReader("Interres")) Then
                    InteresRate = 0
                Else
                    InteresRate = myReader("Interres")
                End If
                If IsDBNull(myReader("Vat")) Then
                    VatRate = 0
                Else
                    VatRate = myReader("Vat")
                End If
            End If
            myReader.Close()
            sqlStr = "Select * From View_arcard" & _
            " Where ContractNo = ?" & _
            " And Item=" & Maxitem & " "
            With myCmdOLE
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConnChk
                .Parameters.Clear()
                .Parameters.AddWithValue("?", ChkContractNo)
            End With
            myReader = myCmdOLE.ExecuteReader
            myReader.Read()
            If myReader.HasRows Then
                ' These two columns are converted directly; a DBNull in either raises an
                ' exception, which the Catch turns into a 0 result.
                TotalInterest = myReader("Interres_remain")
                TotalFine = myReader("Tax_remain")
            End If
            myReader.Close()
            ' Example: Interres_remain 1000 at Interres 50 gives 500, and Tax_remain 70 at Vat 100
            ' gives 70, so the function returns 570.
            ReduceInterest = (TotalInterest * InteresRate) / 100
            ReduceFine = (TotalFine * VatRate) / 100
            TotalReduce = ReduceInterest + ReduceFine
            CalcReduceclose = TotalReduce
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcReduceclose = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Spells a Decimal amount in Thai words: the baht part, then either the whole-baht ending or
    ''' the satang part with its ending. Zero returns an empty string. The text from CStr is split
    ''' at the first "." into integer digits and fraction digits, and only the first two fraction
    ''' digits are used, with no rounding.
    ''' </summary>
    Public Function ThaiBaht(ByVal BahtStr As Decimal) As String

        If BahtStr = 0 Then Return ""
        Dim Currstr As String = CStr(BahtStr)
        Dim Intstr As String
        Intstr = Trim(Currstr)
        Dim Strlen As Integer = Intstr.Length
        Dim tempCnt As Integer
        Dim cntStr As Integer = Intstr.Length
        Dim Chkstr As String
        Dim Bhstr As String = ""
        Dim SuBht As String = ""
        tempCnt = 0
        ' Copies characters up to the "."; on reaching it, cntStr becomes the number of characters
        ' after the point and the loop ends. Without a ".", cntStr keeps the whole length and the
        ' next loop reads past the end, where Mid returns "", so SuBht stays empty.
        Do While Strlen > 0
            Strlen -= 1
            tempCnt += 1
            Chkstr = Mid(Intstr, tempCnt, 1)
            If Chkstr <> "." Then
                Bhstr += Mid(Intstr, tempCnt, 1)
            Else
                cntStr = Strlen
                Strlen = 0
            End If
        Loop

        Do While cntStr > 0
            cntStr -= 1
            tempCnt += 1
            SuBht += Mid(Intstr, tempCnt, 1)
        Loop
        Dim BhtInt As Integer
        Dim SuBhtInt As Integer
        ' CInt accepts values only up to Integer.MaxValue, so an integer part above 2147483647
        ' raises an exception that this function does not catch.
        If Bhstr.Length = 0 Then BhtInt = 0 Else BhtInt = CInt(Bhstr)
        If SuBht.Length = 0 Then SuBhtInt = 0
        ' One fraction digit means tenths, so "5" becomes 50 satang; three or more digits are cut
        ' to two, so .759 counts as 75.
        If SuBht.Length = 1 Then SuBhtInt = CInt(SuBht & "0")
        If SuBht.Length = 2 Then SuBhtInt = CInt(SuBht)
        If SuBht.Length > 2 Then SuBhtInt = CInt(Mid(SuBht, 1, 2))
        Dim TmpNum As String = ""
        Dim Currbhat As String

        ' The integer part is cut to its first 8 digits and left-padded with X to 8 positions.
        ' Position 1 is tens of millions, then millions, hundred-thousands, ten-thousands,
        ' thousands, hundreds, tens and units at position 8; 1250 becomes "XXXX1250". A longer
        ' value keeps only its first 8 digits, read in these same positions.
        Currbhat = Mid(CStr(BhtInt), 1, 8)
        Dim tempCnt1 As Integer
        tempCnt1 = Currbhat.Length
        If Currbhat.Length = 7 Then
            Currbhat = "X" & CStr(BhtInt)
        End If
        If Currbhat.Length = 6 Then
            Currbhat = "XX" & CStr(BhtInt)
        End If
        If Currbhat.Length = 5 Then
            Currbhat = "XXX" & CStr(BhtInt)
        End If
        If Currbhat.Length = 4 Then
            Currbhat = "XXXX" & CStr(BhtInt)
        End If
        If Currbhat.Length = 3 Then
            Currbhat = "XXXXX" & CStr(BhtInt)
        End If
        If Currbhat.Length = 2 Then
            Currbhat = "XXXXXX" & CStr(BhtInt)
        End If
        If Currbhat.Length = 1 Then
            Currbhat = "XXXXXXX" & CStr(BhtInt)
        End If

        Dim i As Integer = 1
        Dim Chkstr1 As String
        Dim Txtstr As Integer
        Do
            ' Tens of millions use the tens rule: 1 gives the bare ten word, 2 the special twenty
            ' form, and 3 to 9 the digit word before the ten word.
            If i = 1 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    Txtstr = CInt(Mid(Currbhat, i, 1))
                    If Txtstr = 1 Then
                        TmpNum = TmpNum & "สิบ"
                    End If
                    If Txtstr = 2 Then
                        TmpNum = TmpNum & "ยี่สิบ"
                    End If
                    If Txtstr > 2 Then
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        TmpNum = TmpNum & "สิบ"
                    End If
                End If
            End If
            ' The millions word is appended even for a 0 digit, because CheckNum("0") is empty, so
            ' 10,000,000 reads as ten plus the million word. A 1 is spoken as เอ็ด only when the
            ' amount reaches 9999999, which requires a tens digit, as in 11,000,000; 1,000,000
            ' uses หนึ่ง.
            If i = 2 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    Txtstr = CInt(Mid(Currbhat, i, 1))
                    If Txtstr = 1 Then
                        If BahtStr < 9999999 Then
                            TmpNum = TmpNum & "หนึ่ง"
                        Else
                            TmpNum = TmpNum & "เอ็ด"
                        End If
                    Else
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                    End If
                    TmpNum = TmpNum & "ล้าน"

                End If
            End If
            ' Hundred-thousands down to hundreds skip a 0 digit entirely, so 1,005 produces only
            ' the thousand and unit words.
            If i = 3 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        TmpNum = TmpNum & "แสน"
                    End If
                End If
            End If
            If i = 4 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        TmpNum = TmpNum & "หมื่น"
                    End If
                End If
            End If
            If i = 5 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        TmpNum = TmpNum & "พัน"
                    End If
                End If
            End If
            If i = 6 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        TmpNum = TmpNum & "ร้อย"
                    End If

                End If
            End If
            ' The tens position follows the same rule as position 1, skipping 0.
            If i = 7 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        If CInt(Mid(Currbhat, i, 1)) = 1 Then
                            TmpNum = TmpNum & "สิบ"
                        End If
                        If CInt(Mid(Currbhat, i, 1)) = 2 Then
                            TmpNum = TmpNum & "ยี่สิบ"
                        End If
                        If CInt(Mid(Currbhat, i, 1)) > 2 Then
                            TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                            TmpNum = TmpNum & "สิบ"
                        End If
                    End If
                End If
            End If
            ' A units 1 is written as เอ็ด, as in 21 or 101; a bare 1 baht is corrected to หนึ่ง
            ' below.
            If i = 8 Then
                Chkstr1 = Mid(Currbhat, i, 1)
                If Chkstr1 <> "X" Then
                    If Chkstr1 <> "0" Then
                        If CInt(Mid(Currbhat, i, 1)) = 1 Then
                            TmpNum = TmpNum & "เอ็ด"
                        Else
                            TmpNum = TmpNum & CheckNum(Mid(Currbhat, i, 1))
                        End If
                    End If
                End If
            End If

            i += 1
        Loop Until i > 8
        ' No satang: the whole-baht ending is added and the text returned. 1,250.00 ends here as
        ' the thousand, hundred and tens words followed by บาทถ้วน.
        If SuBhtInt = 0 Then
            TmpNum = TmpNum & "บาทถ้วน"
            If TmpNum = "เอ็ดบาทถ้วน" Then TmpNum = "หนึ่งบาทถ้วน"
            Return TmpNum
        End If
        TmpNum = TmpNum & "บาท"
        If TmpNum = "เอ็ดบาท" Then TmpNum = "หนึ่งบาท"
        ' With no baht, e.g. 0.50, the baht words are dropped and only the satang words follow.
        If BhtInt = 0 Then TmpNum = ""
        Dim SuStr As String = SuBht
        Dim SuInt As Integer = SuStr.Length
        ' Satang is spelled from the fraction digits. The first digit follows the tens rule. The
        ' second uses เอ็ด after a nonzero tens digit (21 satang) and หนึ่ง otherwise (01 satang).
        ' A third digit, if present, matches neither branch and is ignored.
        For i = 1 To SuInt
            If i = 1 Then
                If CInt(Mid(SuStr, i, 1)) = 0 Then
                    TmpNum = TmpNum
                End If
                If CInt(Mid(SuStr, i, 1)) = 1 Then
                    TmpNum = TmpNum & "สิบ"
                End If
                If CInt(Mid(SuStr, i, 1)) = 2 Then
                    TmpNum = TmpNum & "ยี่สิบ"
                End If
                If CInt(Mid(SuStr, i, 1)) > 2 Then
                    TmpNum = TmpNum & CheckNum(Mid(SuStr, i, 1))
                    TmpNum = TmpNum & "สิบ"
                End If
            End If
            If i = 2 Then
                If CInt(Mid(SuStr, i, 1)) = 1 Then
                    If SuBhtInt > 9 Then
                        TmpNum = TmpNum & "เอ็ด"
                    Else
                        TmpNum = TmpNum & "หนึ่ง"
                    End If
                Else
                    TmpNum = TmpNum & CheckNum(Mid(SuStr, i, 1))
                End If
            End If
        Next
        TmpNum = TmpNum & "สตางค์"
        Return TmpNum

    End Function

    ''' <summary>
    ''' Maps a single digit character to its Thai word. "0" and any other text return an empty
    ''' string, which lets callers append the result without checking for zero.
    ''' </summary>
    Public Function CheckNum(ByVal CurrStr As String) As String
        If CurrStr = "1" Then Return "หนึ่ง"
        If CurrStr = "2" Then Return "สอง"
        If CurrStr = "3" Then Return "สาม"
        If CurrStr = "4" Then Return "สี่"
        If CurrStr = "5" Then Return "ห้า"
        If CurrStr = "6" Then Return "หก"
        If CurrStr = "7" Then Return "เจ็ด"
        If CurrStr = "8" Then Return "แปด"
        If CurrStr = "9" Then Return "เก้า"
        If CurrStr = "0" Then Return ""
        Return ""
    End Function

    ''' <summary>
    ''' Spells an amount in upper-case English with BAHT and SATANG. Str gives the number with a "."
    ''' separator and a leading space, which Trim removes. The first two fraction digits become the
    ''' satang words. The integer part is then consumed three digits at a time from the right, each
    ''' non-zero group gaining the scale word for its position. For 1234.5 the result reads ONE
    ''' THOUSAND TWO HUNDRED THIRTY FOUR BAHT followed by FIFTY and SATANG.
    ''' </summary>
    Public Function EngBaht(ByVal EngStr As Object) As Object
        Dim Locate, BartText, LeftText, STPS As Object
        Dim Ptr(9) As String

        ' Only indexes 2 to 5 are filled; index 1, used for the lowest group, is Nothing and adds
        ' no scale word.
        Ptr(2) = " THOUSAND "
        Ptr(3) = " MILLION "
        Ptr(4) = " BILLION "
        Ptr(5) = " TRILLION "

        EngStr = Trim(Str(EngStr))
        Locate = InStr(EngStr, ".")

        If Locate > 0 Then
            ' A fraction such as ".5" is padded to "50" before two characters are taken, so one
            ' fraction digit means tens of satang; extra digits are dropped.
            STPS = GetTens(Left(Mid(EngStr, Locate + 1) & "00", 2))
            EngStr = Trim(Left(EngStr, Locate - 1))
        End If
        Dim j As Object
        j = 1
        ' j counts groups: 1 for units, 2 for thousands, 3 for millions and so on. A group of 000
        ' gets no text from GetHundreds, so its scale word is skipped; 1,000,500 gives ONE MILLION
        ' FIVE HUNDRED.
        While EngStr <> ""
            BartText = GetHundreds(Right(EngStr, 3))
            If BartText <> "" Then LeftText = BartText & Ptr(CInt(j)) & LeftText
            If Len(EngStr) > 3 Then
                EngStr = Left(EngStr, Len(EngStr) - 3)
            Else
                EngStr = ""
            End If
            j = j + 1
        End While

        ' An amount below 1 produces no integer words and still yields BAHT.
        Select Case LeftText
            Case ""
                LeftText = "BAHT"
            Case "One"
                LeftText = "One BAHT"
            Case Else
                LeftText = LeftText & " BAHT"
        End Select

        ' Without a fraction part STPS is never assigned and matches the empty case, giving ONLY;
        ' a fraction of .00 spells to empty text and does the same.
        Select Case STPS
            Case ""
                STPS = " ONLY"
            Case "One"
                STPS = " ONE SATANG"
            Case Else
                STPS = " " & STPS & " SATANG"
        End Select
        EngBaht = LeftText & STPS
    End Function

    ''' <summary>
    ''' Spells a group of up to three digits. A group whose value is 0 returns Nothing, which
    ''' callers compare as an empty string. The text is left-padded to three digits. A non-zero
    ''' hundreds digit adds its word and HUNDRED. Then a non-zero tens digit hands the last two
    ''' digits to GetTens; otherwise only the units digit is spelled.
    ''' </summary>
    Public Function GetHundreds(ByVal EngStr As Object) As Object
        Dim TensText As String
        If Val(EngStr) = 0 Then Exit Function
        EngStr = Right("000" & EngStr, 3)
        If Mid(EngStr, 1, 1) <> "0" Then
            TensText = GetDigit(Mid(EngStr, 1, 1)) & " HUNDRED "
        End If
        If Mid(EngStr, 2, 1) <> "0" Then
            TensText = TensText & GetTens(Mid(EngStr, 2))
        Else
            TensText = TensText & GetDigit(Mid(EngStr, 3))
        End If
        GetHundreds = TensText
    End Function

    ''' <summary>
    ''' Spells two digits: a leading 1 selects a teen word from 10 to 19. Otherwise the tens word
    ''' (none for 0) is followed by the units word, so "07" gives SEVEN and "40" gives FORTY with a
    ''' trailing space.
    ''' </summary>
    Public Function GetTens(ByVal TensText As Object) As Object
        Dim Result As String = ""
        If Val(Left(TensText, 1)) = 1 Then
            Select Case Val(TensText)
                Case 10 : Result = "TEN"
                Case 11 : Result = "ELEVEN"
                Case 12 : Result = "TWELVE"
                Case 13 : Result = "THIRTEEN"
                Case 14 : Result = "FOURTEEN"
                Case 15 : Result = "FIFTEEN"
                Case 16 : Result = "SIXTEEN"
                Case 17 : Result = "SEVENTEEN"
                Case 18 : Result = "EIGHTEEN"
                Case 19 : Result = "NINETEEN"
                Case Else
            End Select
        Else
            Select Case Val(Left(TensText, 1))
                Case 2 : Result = "TWENTY "
                Case 3 : Result = "THIRTY "
                Case 4 : Result = "FORTY "
                Case 5 : Result = "FIFTY "
                Case 6 : Result = "SIXTY "
                Case 7 : Result = "SEVENTY "
                Case 8 : Result = "EIGHTY "
                Case 9 : Result = "NINETY "
                Case Else
            End Select
            Result = Result & GetDigit(Right(TensText, 1))
        End If
        GetTens = Result
    End Function

    ''' <summary>
    ''' Val converts the digit text; 0 or any non-digit gives an empty string.
    ''' </summary>
    Public Function GetDigit(ByVal Digit As Object) As Object
        Select Case Val(Digit)
            Case 1 : Return "ONE"
            Case 2 : Return "TWO"
            Case 3 : Return "THREE"
            Case 4 : Return "FOUR"
            Case 5 : Return "FIVE"
            Case 6 : Return "SIX"
            Case 7 : Return "SEVEN"
            Case 8 : Return "EIGHT"
            Case 9 : Return "NINE"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Scans view rows from StartRowHandle for rows whose cells in Columns all equal the matching
    ''' entries of Values and are all non-blank, and returns the handle of the second such row. A
    ''' single match, no match, or Columns and Values of different lengths return Integer.MinValue.
    ''' Any other result therefore means at least two rows from StartRowHandle on share those
    ''' values.
    ''' </summary>
    Public Function LocateRowByMultipleValues(ByVal View As ColumnView, ByVal Columns As GridColumn(), _
    ByVal Values As Object(), ByVal StartRowHandle As Integer) As Integer
        If Columns.Length <> Values.Length Then Return Integer.MinValue
        Dim RowCount As Integer
        ' A CardView supplies RowCount; any other view is cast to GridView for DataRowCount, so a
        ' view of another type raises an InvalidCastException here.
        If TypeOf View Is DevExpress.XtraGrid.Views.Card.CardView Then
            RowCount = View.RowCount
        Else
            RowCount = CType(View, GridView).DataRowCount
        End If
        Dim TemplateValue As Object
        Dim match As Boolean
        Dim FoundCount As Integer = 0
        Dim currentColStr As String
        For i As Integer = StartRowHandle To RowCount - 1
            match = True
            For j As Integer = 0 To Columns.Length - 1
                TemplateValue = View.GetRowCellValue(i, Columns(j))
                ' Object.Equals compares type as well as value, so an Integer 5 in Values does not
                ' match a Decimal 5 in the cell.
                If Not Object.Equals(TemplateValue, Values(j)) Then
                    match = False
                End If
                ' A blank or Nothing cell disqualifies the row even when the supplied value is
                ' also blank.
                currentColStr = Trim(Convert.ToString(View.GetRowCellValue(i, Columns(j))))
                If currentColStr.Length = 0 Then
                    match = False
                End If
            Next
            If match Then
                FoundCount = FoundCount + 1
                If FoundCount > 1 Then
                    Return i
                End If
            End If
        Next
        Return Integer.MinValue
    End Function

    ''' <summary>
    ''' Shows TH or EN in the main form's LangStatus, depending on whether the current input
    ''' language's layout name starts with "T". The loop reads CurrentInputLanguage on every pass,
    ''' so only the current layout matters. The installed list only decides whether the loop runs at
    ''' all, and an empty list leaves the name empty and shows EN.
    ''' </summary>
    Public Sub ShowLang()
        Dim strLeng As String = ""
        For Each objLang As InputLanguage In InputLanguage.InstalledInputLanguages
            strLeng = Trim(InputLanguage.CurrentInputLanguage.LayoutName)
        Next
        If Mid(strLeng, 1, 1) = "T" Then
            Frm_main.LangStatus.Text = "TH"
        Else
            Frm_main.LangStatus.Text = "EN"
        End If
    End Sub

End Module
