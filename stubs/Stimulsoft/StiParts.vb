' Stands in for the few Stimulsoft Reports.Net types besides StiReport that the suite names or that
' the StiReport stand-in's templates are made of: the printer settings the ReportDesign designer
' sets, a template's data band (a table and the columns it prints) and a template's variable.

Namespace Stimulsoft.Report.Print

    Public Class StiPrinterSettings
        Public Property PrintDialogResult As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.None
    End Class

End Namespace

Namespace Stimulsoft.Report.Components

    ''' <summary>A data band: one line for each row of the registered table DataSourceName,
    ''' showing Columns (every column when the list is empty).</summary>
    Public Class StiDataBand
        Public Property DataSourceName As String
        Public ReadOnly Property Columns As New List(Of String)

        Public Sub New(ByVal dataSourceName As String)
            Me.DataSourceName = dataSourceName
        End Sub
    End Class

End Namespace

Namespace Stimulsoft.Report.Dictionary

    ''' <summary>A report variable the template shows; its value is set through StiReport.Item.</summary>
    Public Class StiVariable
        Public Property Name As String

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

End Namespace
