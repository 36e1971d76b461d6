' Stands in for the report designer that Stimulsoft's StiReport.Design opens: a plain dialog in which
' the template is edited and saved. Left: the registered data (TreeView "Data": tables and their
' columns). Right: the title (TextBox "Title"), the variables (DataGridView "Variables": Name) and the
' data bands (DataGridView "Bands": Table, Columns as a comma list). Buttons "Save" (to the loaded
' file, or as Save As when there is none), "SaveAs" and "Close".
Imports System.Data
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary

Namespace Stimulsoft.Report

    Public Class StiDesignerForm
        Inherits Form

        Private ReadOnly report As StiReport
        Private ReadOnly TxtTitle As New TextBox
        Private ReadOnly GridVariables As New DataGridView
        Private ReadOnly GridBands As New DataGridView

        Friend Sub New(ByVal report As StiReport)
            Me.report = report
            Size = New Size(900, 600)
            StartPosition = FormStartPosition.CenterScreen
            ShowCaption()

            Dim buttons As New FlowLayoutPanel
            buttons.Dock = DockStyle.Top
            buttons.Height = 34
            AddButton(buttons, "Save", "Save", AddressOf Save_Click)
            AddButton(buttons, "SaveAs", "Save As...", AddressOf SaveAs_Click)
            AddButton(buttons, "Close", "Close", AddressOf Close_Click)

            Dim split As New SplitContainer
            split.Dock = DockStyle.Fill
            Controls.Add(split)
            Controls.Add(buttons)
            split.SplitterDistance = 250
            Dim tree As New TreeView
            tree.Name = "Data"
            tree.Dock = DockStyle.Fill
            For Each table As DataTable In report.Data.Values
                Dim node As TreeNode = tree.Nodes.Add(table.TableName)
                For Each column As DataColumn In table.Columns
                    node.Nodes.Add(column.ColumnName & " (" & column.DataType.Name & ")")
                Next
            Next
            tree.ExpandAll()
            split.Panel1.Controls.Add(tree)

            Dim right As Control = split.Panel2
            AddCaption(right, "Title", 8)
            TxtTitle.Name = "Title"
            TxtTitle.Text = report.ReportAlias
            TxtTitle.SetBounds(8, 28, 600, 22)
            TxtTitle.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            right.Controls.Add(TxtTitle)

            AddCaption(right, "Variables", 60)
            SetupGrid(GridVariables, "Variables", New String() {"Name"}, 80, 140)
            For Each v As StiVariable In report.Variables
                GridVariables.Rows.Add(v.Name)
            Next
            right.Controls.Add(GridVariables)

            AddCaption(right, "Data bands", 232)
            SetupGrid(GridBands, "Bands", New String() {"Table", "Columns"}, 252, 240)
            GridBands.Anchor = GridBands.Anchor Or AnchorStyles.Bottom
            GridBands.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            For Each b As StiDataBand In report.Bands
                GridBands.Rows.Add(b.DataSourceName, String.Join(",", b.Columns))
            Next
            right.Controls.Add(GridBands)

        End Sub

        Private Sub ShowCaption()
            If report.FileName Is Nothing Then
                Text = "Designer - " & report.ReportAlias
            Else
                Text = "Designer - " & report.FileName
            End If
        End Sub

        Private Shared Sub AddButton(ByVal panel As Control, ByVal name As String, ByVal text As String, ByVal handler As EventHandler)
            Dim b As New Button
            b.Name = name
            b.Text = text
            b.Width = 90
            AddHandler b.Click, handler
            panel.Controls.Add(b)
        End Sub

        Private Shared Sub AddCaption(ByVal parent As Control, ByVal text As String, ByVal top As Integer)
            Dim l As New Label
            l.Text = text
            l.AutoSize = True
            l.Location = New Point(8, top)
            parent.Controls.Add(l)
        End Sub

        Private Shared Sub SetupGrid(ByVal grid As DataGridView, ByVal name As String, ByVal headers As String(), ByVal top As Integer, ByVal height As Integer)
            grid.Name = name
            For Each h As String In headers
                grid.Columns.Add(h, h)
            Next
            grid.Columns(0).Width = 160
            grid.RowHeadersWidth = 24
            grid.SetBounds(8, top, 600, height)
            grid.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End Sub

        ' The edited template goes back into the report, then to the file.
        Private Sub Apply()
            GridVariables.EndEdit()
            GridBands.EndEdit()
            report.ReportAlias = TxtTitle.Text
            ' Variables are rebuilt from their names alone, while a Stimulsoft dictionary variable
            ' also carries a type and a value, which this stub has no field for.
            report.Variables.Clear()
            For Each row As DataGridViewRow In GridVariables.Rows
                Dim name As String = Convert.ToString(row.Cells(0).Value).Trim()
                If Not row.IsNewRow AndAlso name.Length > 0 Then report.Variables.Add(New StiVariable(name))
            Next
            report.Bands.Clear()
            For Each row As DataGridViewRow In GridBands.Rows
                Dim table As String = Convert.ToString(row.Cells(0).Value).Trim()
                If Not row.IsNewRow AndAlso table.Length > 0 Then
                    ' A band here is only a table name and a column list; a Stimulsoft data band
                    ' holds its own text components and their layout, none of which this stub
                    ' edits or saves.
                    Dim band As New StiDataBand(table)
                    band.Columns.AddRange(StiReport.SplitNames(Convert.ToString(row.Cells(1).Value)))
                    report.Bands.Add(band)
                End If
            Next
        End Sub

        Private Sub SaveTo(ByVal path As String)
            Try
                Apply()
                report.Save(path)
                ShowCaption()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Designer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        Private Sub Save_Click(ByVal sender As Object, ByVal e As EventArgs)
            If report.FileName Is Nothing Then
                SaveAs_Click(sender, e)
            Else
                SaveTo(report.FileName)
            End If
        End Sub

        Private Sub SaveAs_Click(ByVal sender As Object, ByVal e As EventArgs)
            Using dialog As New SaveFileDialog
                dialog.Filter = "Report template (*.mrt)|*.mrt"
                dialog.DefaultExt = "mrt"
                If report.FileName IsNot Nothing Then dialog.FileName = report.FileName
                If dialog.ShowDialog(Me) = DialogResult.OK Then SaveTo(dialog.FileName)
            End Using
        End Sub

        Private Sub Close_Click(ByVal sender As Object, ByVal e As EventArgs)
            Close()
        End Sub

    End Class

End Namespace
