' Stands in for the preview window that Stimulsoft's StiReport.Show opens: a plain window showing the
' filled report, top to bottom: the title (Label "Title"), the template's variables with their values
' (ListView "Variables": Name, Value), then for each data band a caption with the table's name and a
' ListView named after the table, with the band's columns and one item per row.
Imports System.Data
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary

Namespace Stimulsoft.Report

    Public Class StiPreviewForm
        Inherits Form

        Private ReadOnly page As New FlowLayoutPanel

        Friend Sub New(ByVal report As StiReport)
            Text = report.ReportAlias
            Size = New Size(900, 650)
            StartPosition = FormStartPosition.CenterScreen
            page.Dock = DockStyle.Fill
            page.AutoScroll = True
            page.FlowDirection = FlowDirection.TopDown
            page.WrapContents = False
            page.BackColor = Color.White
            Controls.Add(page)

            Dim title As New Label
            title.Name = "Title"
            title.Text = report.ReportAlias
            title.Font = New Font(Font.FontFamily, 14, FontStyle.Bold)
            title.AutoSize = True
            page.Controls.Add(title)

            Dim vars As ListView = NewList("Variables", New String() {"Name", "Value"})
            For Each v As StiVariable In report.Variables
                vars.Items.Add(New ListViewItem(New String() {v.Name, report.VariableValue(v.Name)}))
            Next
            FitHeight(vars)
            page.Controls.Add(vars)

            For Each band As StiDataBand In report.Bands
                Dim table As DataTable = report.BandTable(band)
                Dim columns As New List(Of String)(band.Columns)
                If columns.Count = 0 Then
                    For Each c As DataColumn In table.Columns
                        columns.Add(c.ColumnName)
                    Next
                End If
                Dim caption As New Label
                caption.Text = band.DataSourceName
                caption.Font = New Font(Font, FontStyle.Bold)
                caption.AutoSize = True
                page.Controls.Add(caption)
                Dim rows As ListView = NewList(band.DataSourceName, columns.ToArray())
                For Each row As DataRow In table.Rows
                    Dim cells As New List(Of String)
                    For Each c As String In columns
                        cells.Add(FormatValue(row(c)))
                    Next
                    rows.Items.Add(New ListViewItem(cells.ToArray()))
                Next
                FitHeight(rows)
                page.Controls.Add(rows)
            Next
        End Sub

        Private Shared Function NewList(ByVal name As String, ByVal headers As String()) As ListView
            Dim list As New ListView
            list.Name = name
            list.View = View.Details
            list.FullRowSelect = True
            list.GridLines = True
            For Each h As String In headers
                list.Columns.Add(h, 130)
            Next
            list.Width = Math.Max(300, headers.Length * 130 + 8)
            Return list
        End Function

        Private Shared Sub FitHeight(ByVal list As ListView)
            list.Height = (list.Items.Count + 1) * 20 + 10
        End Sub

        ''' <summary>
        ''' The fixed formats are this stub's own: dates always as dd/MM/yyyy (with HH:mm when there
        ''' is a time part) and numbers as #,##0.00, whereas Stimulsoft formats each text component
        ''' by the format set in the template.
        ''' </summary>
        Friend Shared Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("dd/MM/yyyy")
                Return d.ToString("dd/MM/yyyy HH:mm")
            End If
            If TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single Then
                Return CDec(value).ToString("#,##0.00")
            End If
            Return value.ToString()
        End Function

    End Class

End Namespace
