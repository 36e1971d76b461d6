' Stands in for Stimulsoft.Report.StiReport (Stimulsoft Reports.Net), which can't be had here.
' A plain report renderer, not a rebuild: a template (.mrt) is XML in this form
'   <Report Title="...">
'     <Variable Name="Companyname" />
'     <DataBand Table="Roomtypecode" Columns="Roomtypecode,Roomtypedes" />
'   </Report>
' (Columns left out means every column of the table). Show() previews the title, the variables the
' template names with the values set through Item, and for each data band the rows of the registered
' table it names; Design() opens a plain designer (StiDesignerForm) that edits and saves the template.
Imports System.ComponentModel
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary

Namespace Stimulsoft.Report

    Public Enum StiReportLanguageType
        CSharp
        VB
    End Enum

    Public Enum StiReportUnitType
        Centimeters
    End Enum

    Public Class StiReport
        Inherits Component

        ' Designer-set properties (stored only).
        Public Property PrinterSettings As Stimulsoft.Report.Print.StiPrinterSettings = New Stimulsoft.Report.Print.StiPrinterSettings
        Public Property ReferencedAssemblies As String()
        Public Property ReportGuid As String
        Public Property ReportName As String = "Report"
        Public Property ReportSource As String
        Public Property ReportUnit As StiReportUnitType = StiReportUnitType.Centimeters
        Public Property ScriptLanguage As StiReportLanguageType = StiReportLanguageType.CSharp
        ''' <summary>The report's title: the template's Title attribute.</summary>
        Public Property ReportAlias As String = "Report"

        ' The template: the file it was loaded from, the variables it names and its data bands.
        Friend FileName As String
        Friend ReadOnly Variables As New List(Of StiVariable)
        Friend ReadOnly Bands As New List(Of StiDataBand)
        ' Values set through Item, and the tables given to RegData. Names compare without case,
        ' as the VB report script does.
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Data As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Reads a template; a missing or unreadable file throws.</summary>
        Public Sub Load(ByVal path As String)
            Dim doc As New XmlDocument
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read)
                doc.Load(fs)
            End Using
            Dim root As XmlElement = doc.DocumentElement
            If root Is Nothing OrElse root.Name <> "Report" Then
                Throw New FormatException("'" & path & "' is not a report template.")
            End If
            ReportAlias = root.GetAttribute("Title")
            Variables.Clear()
            Bands.Clear()
            For Each el As XmlElement In root.SelectNodes("Variable")
                Variables.Add(New StiVariable(el.GetAttribute("Name")))
            Next
            For Each el As XmlElement In root.SelectNodes("DataBand")
                Dim band As New StiDataBand(el.GetAttribute("Table"))
                If el.HasAttribute("Columns") Then band.Columns.AddRange(SplitNames(el.GetAttribute("Columns")))
                Bands.Add(band)
            Next
            FileName = path
        End Sub

        ''' <summary>Writes the template to a file in the form Load reads.</summary>
        Friend Sub Save(ByVal path As String)
            Dim settings As New XmlWriterSettings
            settings.Indent = True
            settings.OmitXmlDeclaration = True
            settings.Encoding = New UTF8Encoding(False)
            Using fs As New FileStream(path, FileMode.Create, FileAccess.Write), w As XmlWriter = XmlWriter.Create(fs, settings)
                w.WriteStartElement("Report")
                w.WriteAttributeString("Title", ReportAlias)
                For Each v As StiVariable In Variables
                    w.WriteStartElement("Variable")
                    w.WriteAttributeString("Name", v.Name)
                    w.WriteEndElement()
                Next
                For Each b As StiDataBand In Bands
                    w.WriteStartElement("DataBand")
                    w.WriteAttributeString("Table", b.DataSourceName)
                    If b.Columns.Count > 0 Then w.WriteAttributeString("Columns", String.Join(",", b.Columns))
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
            FileName = path
        End Sub

        Friend Shared Function SplitNames(ByVal text As String) As String()
            Dim names As New List(Of String)
            For Each s As String In text.Split(","c)
                If s.Trim().Length > 0 Then names.Add(s.Trim())
            Next
            Return names.ToArray()
        End Function

        ''' <summary>A template holds no script, so there is nothing to compile; it also does
        ''' nothing on an empty report.</summary>
        Public Sub Compile()
        End Sub

        ''' <summary>Report variables.</summary>
        Default Public Property Item(ByVal name As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(name, value)
                Return value
            End Get
            Set(ByVal value As Object)
                values(name) = value
            End Set
        End Property

        ''' <summary>Registers every table of the data set under its TableName.</summary>
        Public Sub RegData(ByVal dataSet As DataSet)
            For Each table As DataTable In dataSet.Tables
                Data(table.TableName) = table
            Next
        End Sub

        ''' <summary>The table a band prints, checked as rendering checks it: the table must be
        ''' registered and hold every column the band names.</summary>
        Friend Function BandTable(ByVal band As StiDataBand) As DataTable
            Dim table As DataTable = Nothing
            If Not Data.TryGetValue(band.DataSourceName, table) Then
                Throw New InvalidOperationException("Data source '" & band.DataSourceName & "' is not registered.")
            End If
            For Each column As String In band.Columns
                If Not table.Columns.Contains(column) Then
                    Throw New InvalidOperationException("Column '" & column & "' is not in data source '" & band.DataSourceName & "'.")
                End If
            Next
            Return table
        End Function

        ''' <summary>Opens the preview of the filled report in a window of its own and returns.</summary>
        Public Sub Show()
            For Each band As StiDataBand In Bands
                BandTable(band)
            Next
            Dim preview As New StiPreviewForm(Me)
            preview.Show()
        End Sub

        ''' <summary>Opens the designer on the template and the registered data, as a dialog.
        ''' A report with nothing loaded starts with one band for each registered table.</summary>
        Public Sub Design()
            If FileName Is Nothing AndAlso Bands.Count = 0 Then
                For Each table As DataTable In Data.Values
                    Dim band As New StiDataBand(table.TableName)
                    For Each column As DataColumn In table.Columns
                        band.Columns.Add(column.ColumnName)
                    Next
                    Bands.Add(band)
                Next
            End If
            Using designer As New StiDesignerForm(Me)
                designer.ShowDialog()
            End Using
        End Sub

        Friend Function VariableValue(ByVal name As String) As String
            Return Convert.ToString(Item(name))
        End Function

    End Class

End Namespace
