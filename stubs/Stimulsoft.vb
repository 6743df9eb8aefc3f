' Stand-in for the Stimulsoft Reports engine (StiReport). No registry here serves it, and a report
' engine is a renderer: this plain stand-in takes Load, Compile, the report's variables and RegData,
' and Show and Design open a plain window titled with the report file's name that lists the
' variables set and the rows of every registered table. There is no layout engine and no designer.
' Written from the program's own calls, with only the members it uses.
Imports System.Windows.Forms

Namespace Stimulsoft.Report

    Public Enum StiReportLanguageType
        CSharp
        VB
    End Enum

    Public Class StiReport
        ''' <summary>The report last shown or opened for design (what a person would see).</summary>
        Public Shared Property LastReport As StiReport

        Public Property ScriptLanguage As StiReportLanguageType
        Public ReadOnly Property ReportFile As String = ""
        Public ReadOnly Property Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property DataSources As New DataSet("Data")

        ''' <summary>Keeps the template's name; the .mrt templates are the renderer's input and need not exist.</summary>
        Public Sub Load(fileName As String)
            _ReportFile = fileName
        End Sub

        Public Sub Compile()
        End Sub

        Default Public Property Item(name As String) As Object
            Get
                Dim v As Object = Nothing
                Variables.TryGetValue(name, v)
                Return v
            End Get
            Set(value As Object)
                Variables(name) = value
            End Set
        End Property

        Public Sub RegData(data As Object)
            RegData(Nothing, data)
        End Sub

        Public Sub RegData(name As String, data As Object)
            If TypeOf data Is DataSet Then
                For Each t As DataTable In CType(data, DataSet).Tables
                    AddTable(t.TableName, t)
                Next
            ElseIf TypeOf data Is DataTable Then
                AddTable(If(name, CType(data, DataTable).TableName), CType(data, DataTable))
            ElseIf TypeOf data Is DataView Then
                AddTable(If(name, CType(data, DataView).Table.TableName), CType(data, DataView).ToTable())
            End If
        End Sub

        Private Sub AddTable(name As String, table As DataTable)
            If DataSources.Tables.Contains(name) Then DataSources.Tables.Remove(name)
            Dim copy As DataTable = table.Copy()
            copy.TableName = name
            DataSources.Tables.Add(copy)
        End Sub

        Public Sub Show()
            ShowWindow("")
        End Sub

        Public Sub Design()
            ShowWindow(" (design)")
        End Sub

        Private Function Describe() As String
            Dim sb As New Text.StringBuilder
            For Each kv In Variables
                sb.AppendLine(kv.Key & " = " & Convert.ToString(kv.Value))
            Next
            For Each t As DataTable In DataSources.Tables
                sb.AppendLine(t.TableName & ": " & t.Rows.Count & " rows")
            Next
            Return sb.ToString()
        End Function

        Private Sub ShowWindow(suffix As String)
            LastReport = Me
            Dim f As New Form With {.Text = IO.Path.GetFileName(ReportFile) & suffix, .Width = 900, .Height = 600}
            Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
            Dim vars As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .Text = Describe()}
            Dim page As New TabPage("Variables")
            page.Controls.Add(vars)
            tabs.TabPages.Add(page)
            For Each t As DataTable In DataSources.Tables
                Dim p As New TabPage(t.TableName)
                p.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .DataSource = t})
                tabs.TabPages.Add(p)
            Next
            f.Controls.Add(tabs)
            f.Show()
        End Sub
    End Class

End Namespace
