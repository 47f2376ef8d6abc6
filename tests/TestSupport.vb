Imports System.IO
Imports Mono.Data.Sqlite
Imports NorsaTor

' What every test stands on: a fresh database made from the schema, the module state that
' Frm_datalogin and Frm_login set, and a driver that answers the windows a job opens
' (message boxes block under Mono: it closes them and keeps their text).
Public Module TestSupport
    Public Function NewDatabase() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "norsator_" & Guid.NewGuid().ToString("N") & ".mdb")
        Dim schema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "NorsaTor.sql")
        Using c As New SqliteConnection("Data Source=" & file)
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(schema)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        myDatabasetype = 0
        myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & file
        myConn = New OleDb.OleDbConnection(myStrConn)
        myUserCode = "001"
        myUserName = "Admin"
        myTaxrate = 7
        myRunDoc = "Y"
        myRunDigit = "5"
        myClearText = "Y"
        mySetTax = "N"
        mySeekauto = "N"
        myFinetype = "1"
        myDayadj = 0
        myDatebegin = #1/1/2008#
        myReportPath = Application.StartupPath & "\Reports"
        myActivate = "N"
        Main.DataStatus.Text = "C-Database Status : Access Database [ " & file & " ]"
        Return file
    End Function

    ' The main window (the program's default instance), shown so its screens show and take clicks.
    ' Its Load (the trial file) belongs to the program's own start: the tests begin behind it.
    Public Function Main() As Frm_main
        Dim window As Frm_main = NorsaTor.My.MyProject.Forms.Frm_main
        If Not window.Visible Then
            Dim load As Reflection.MethodInfo = GetType(Frm_main).GetMethod("Frm_main_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            RemoveHandler window.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), window, load), EventHandler)
            window.Show()
        End If
        Return window
    End Function

    ' The open window of that name (a screen opened by a handler of the main window).
    Public Function Opened(ByVal name As String) As Form
        Return Application.OpenForms.Cast(Of Form)().Concat(Main.MdiChildren).FirstOrDefault(Function(f) f.Name = name)
    End Function

    ' Lets the windows' timers run for a while.
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Puts rows in the test database as a screen would have saved them.
    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using c As New OleDb.OleDbConnection(myStrConn)
            c.Open()
            Dim cmd As New OleDb.OleDbCommand(sql, c)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs a query on the test database and gives its first table.
    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using c As New OleDb.OleDbConnection(myStrConn)
            c.Open()
            Dim cmd As New OleDb.OleDbCommand(sql, c)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            Dim adapter As New OleDb.OleDbDataAdapter(cmd)
            adapter.Fill(table)
        End Using
        Return table
    End Function
End Module

Public Class UiDriver
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Failure As Exception
    ' The button a question is answered with (e.g. DialogResult.Yes); None closes boxes unanswered.
    Public Answer As DialogResult = DialogResult.None
    Private ReadOnly actions As New Dictionary(Of String, Action(Of Form))
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        Ticker.Start()
    End Sub

    ' Runs act once on the window named name when it shows (a dialog the job opens).
    Public Sub OnForm(ByVal name As String, ByVal act As Action(Of Form))
        actions(name) = act
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim boxes As Boolean = False
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                Dim press As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = Answer.ToString())
                If press IsNot Nothing Then press.PerformClick() Else f.Close()
                boxes = True
            End If
        Next
        If boxes Then Return ' a box shown while a window loads: let the load finish first
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible AndAlso actions.ContainsKey(f.Name) Then
                Dim act As Action(Of Form) = actions(f.Name)
                actions.Remove(f.Name)
                ' Run from the window's queue, not inside this tick, so the ticks go on meanwhile.
                f.BeginInvoke(New Action(Sub()
                                             Try
                                                 act(f)
                                             Catch ex As Exception
                                                 Failure = ex
                                                 f.Close()
                                             End Try
                                         End Sub))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        If Failure IsNot Nothing Then Throw New Exception("in a window the job opened", Failure)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf f Is Frm_main Then f.Close()
        Next
    End Sub
End Class
