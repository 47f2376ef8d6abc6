' Stands in for Stimulsoft Reports (StiReport, its report engine, viewer and designer), which
' cannot be had here. It renders nothing: Load keeps the template's path (no .mrt is read or
' written, a missing one is no error), Compile, Item and RegData keep what they get, and Show and
' Design open one plain window listing the template's name, the variables and each registered
' table's rows. A test reads them back through StiReport.LastReport (the report last made or
' shown): ReportFile, Variables, Tables, Window.
Namespace Stimulsoft.Report
    Public Enum StiReportLanguageType
        CSharp
        VB
    End Enum

    Public Class StiReport
        Public Shared Property LastReport As StiReport
        Public Property ScriptLanguage As StiReportLanguageType
        Public ReadOnly Property ReportFile As String
        Public ReadOnly Property Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property Tables As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property Window As Form

        Public Sub New()
            LastReport = Me
        End Sub

        Public Sub Load(path As String)
            _ReportFile = path
        End Sub

        Public Sub Compile()
        End Sub

        Default Public Property Item(name As String) As Object
            Get
                Dim value As Object = Nothing
                Variables.TryGetValue(name, value)
                Return value
            End Get
            Set(value As Object)
                Variables(name) = value
            End Set
        End Property

        Public Sub RegData(data As DataSet)
            For Each t As DataTable In data.Tables
                RegData(t)
            Next
        End Sub

        Public Sub RegData(data As DataTable)
            Tables(data.TableName) = data
        End Sub

        Public Sub Show()
            Open("Report")
        End Sub

        Public Sub Design()
            Open("Designer")
        End Sub

        Private Sub Open(kind As String)
            LastReport = Me
            Dim name = If(ReportFile, "").Split("\"c, "/"c).Last()
            Dim text As New Text.StringBuilder(kind & ": " & name & vbCrLf)
            For Each v In Variables
                text.AppendLine(v.Key & " = " & Convert.ToString(v.Value))
            Next
            For Each t In Tables
                Dim rows = t.Value.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
                text.AppendLine().AppendLine("[" & t.Key & "] " & rows.Count & " rows")
                text.AppendLine(String.Join(vbTab, t.Value.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
                For Each r In rows
                    text.AppendLine(String.Join(vbTab, r.ItemArray.Select(Function(x) Convert.ToString(x))))
                Next
            Next
            _Window = New Form With {.Text = kind & " - " & name, .Width = 800, .Height = 600}
            _Window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False,
                .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = text.ToString()})
            _Window.Show()
        End Sub
    End Class
End Namespace

' Namespaces the program only imports.
Namespace Stimulsoft.Report.Components
End Namespace
Namespace Stimulsoft.Report.Design
End Namespace
Namespace Stimulsoft.Report.Dialogs
End Namespace
Namespace Stimulsoft.Report.Dictionary
End Namespace
Namespace Stimulsoft.Report.Engine
End Namespace
Namespace Stimulsoft.Report.Export
End Namespace
Namespace Stimulsoft.Report.Viewer
End Namespace
Namespace Stimulsoft.Base.Drawing
End Namespace
Namespace Stimulsoft.Controls
End Namespace
