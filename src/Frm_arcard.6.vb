' Looks up codes that the user types or picks and fills the matching description fields on the
' contract form; it also proposes a contract number, keeps the price in step with quantity and
' amount, and adds default rows to the card grid. Each lookup can start from a picker dialog,
' which hands its choice back through myFormParameterStrA, or from leaving the code text box.
' Either way the code goes to a Show routine, which reopens the shared myConn from myStrConn, runs
' one parameterized query and copies the first row into the text boxes. mChkLoop is cleared while
' some of these fields are written and set back to True afterwards, including on error.
Imports System.Data.OleDb
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

#Region " EVENT PERSONCODE "
    ''' <summary>
    ''' An empty code returns before any connection is opened. If no row matches, the text boxes
    ''' keep what the user typed. A Nothing code or a DBNull column raises an exception, which is
    ''' caught and shown. In that case TxtPersoncode may already hold the new value while
    ''' TxtPersonname is unchanged.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection is shared across the form, so any connection left open by an
                ' earlier call is closed before the connection string is set again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
            End With
            mDr = mCmd.ExecuteReader
            ' HasRows shows whether the query returned any rows, and only the first row read is
            ' used. If duplicate codes exist, the rest are ignored.
            mDr.Read()
            If mDr.HasRows Then
                mChkLoop = False
                TxtPersoncode.Text = mDr.Item("Personcode")
                TxtPersonname.Text = mDr.Item("Personname")
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            ' mChkLoop is restored here as well, so a failed read does not leave the flag False.
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The picker writes its choice into myFormParameterStrA. An empty value makes ShowSale return
    ''' without doing anything.
    ''' </summary>
    Private Sub BtnArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale.Click
        Dim mFrm As New Frm_seekpersoncode
        With mFrm
            .Location = New System.Drawing.Point(159, 101)
        End With
        mFrm.ShowDialog(Me)
        ShowSale(myFormParameterStrA)
        TxtSalecode.Focus()
    End Sub

    Private Sub TxtSalecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalecode.Leave
        ShowSale(TxtSalecode.Text)
    End Sub

    ''' <summary>
    ''' Reads the same Personcode table as ShowPersoncode but writes to the sale code and sale name
    ''' boxes. The empty-input, no-match and error behaviour is the same.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
            End With
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                mChkLoop = False
                TxtSalecode.Text = mDr.Item("Personcode")
                TxtSaledes.Text = mDr.Item("Personname")
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#Region " EVENT ZONECODE "
    Private Sub BtnArbusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZone.Click
        Dim mFrm As New Frm_seekzonecode
        With mFrm
            .Location = New System.Drawing.Point(159, 101)
        End With
        mFrm.ShowDialog(Me)
        ' Unlike the other buttons, this one does not move focus back to the zone text box after
        ' the lookup.
        ShowZonecode(myFormParameterStrA)
    End Sub

    Private Sub TxtZonecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        ShowZonecode(TxtZonecode.Text)
    End Sub

    ''' <summary>
    ''' Follows the same lookup pattern against Zonecode, but does not toggle mChkLoop around the
    ''' text box writes.
    ''' </summary>
    Private Sub ShowZonecode(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Zonecode Where Zonecode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Zonecode", SeekCode)
            End With
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                TxtZonecode.Text = mDr.Item("Zonecode")
                TxtZonedes.Text = mDr.Item("Zonedes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub BtnIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDCard.Click
        Dim mFrm As New Frm_seekarhistory
        With mFrm
            .Location = New System.Drawing.Point(159, 101)
        End With
        mFrm.ShowDialog(Me)
        ' The customer picker returns an IDCard value, which fills the ID card, title and name
        ' fields from Arhistory.
        ShowIDCard(myFormParameterStrA)
        TxtIDCard.Focus()
    End Sub

    Private Sub TxtIDCard_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDCard.Leave
        ShowIDCard(TxtIDCard.Text)
    End Sub

    Private Sub ShowIDCard(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Matches on IDCard. Only the first matching history row supplies the title and name.
            mSql = "Select * From Arhistory Where IDCard=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", SeekCode)
            End With
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                TxtIDCard.Text = mDr.Item("IDCard")
                TxtArtitle.Text = mDr.Item("Artitle")
                TxtArname.Text = mDr.Item("Arname")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' mChkrundoc is marked "Y" before the number is generated. Rundoc itself decides from
        ' myRunDoc whether to run at all.
        mChkrundoc = "Y"
        Rundoc()
        TxtContractno.Focus()
    End Sub

    Private Sub Rundoc()
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        ' When myRunDoc is "N", nothing is generated and TxtContractno is left unchanged.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The query has no filter, so the prefix and counter come from the first Docno row
            ' returned.
            mSql = "Select * From Docno"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
            End With
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                ' The proposed number is the prefix followed by RunDigit of the counter plus one;
                ' for example, prefix "AR" with counter 41 gives "AR" & RunDigit(42). This routine
                ' only reads Docno and does not store the incremented counter.
                TxtContractno.Text = mDr.Item("Arcarddocref") & RunDigit(mDr.Item("Arcarddocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Price is recalculated as quantity times amount; for example, 3 × 150 gives 450. Both Leave
    ''' handlers do the same calculation, so the price follows whichever field was edited last.
    ''' </summary>
    Private Sub TxtQuan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQuan.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub TxtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub BtnAddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCard.Click
        ' mChkLoop stays False while the new row's cells are filled with defaults, and is set to
        ' True once every cell has been set.
        mChkLoop = False
        GridViewCard.AddNewRow()
        ' Item takes the grid's RowCount as read just after the new row is added.
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), Date.Now)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
        ' New rows start with Status "N", with every amount and remaining balance at zero and
        ' empty reference fields.
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")
        mChkLoop = True
    End Sub

    Private Sub BtnAddCalitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalitem.Click
        ' The item calculation is left entirely to CalcCard.
        CalcCard()
    End Sub
End Class
