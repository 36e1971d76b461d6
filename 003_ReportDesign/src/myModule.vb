Imports System.Data.OleDb

''' <summary>
''' Values shared by the forms of ReportDesign (the connection made in Frm_datalogin, the table
''' picked in Frm_seektb) and the schema calls of the table picker.
''' </summary>
Module myModule

#Region "Connection"
    Public myConn As New OleDb.OleDbConnection
    Public myStrConn As String
    ' 0 = Access (Jet), 1 = SQL Server, line 0 of DatabaseOption.txt.
    Public myDatabasetype As Integer
    ' The Access file of the last connect made in Frm_datalogin.
    Public myAccData As String
#End Region

#Region "Values handed between forms"
    ' The table picked in Frm_seektb.
    Public myFormParameterStrA As String = ""
#End Region

#Region "Schema"
    ''' <summary>The tables of the database (columns TABLE_NAME, TABLE_TYPE).</summary>
    Public Function GetSchemaTable(ByVal xStrConn As String) As DataTable
        Return GetSchema(xStrConn, "TABLE")
    End Function

    ''' <summary>The views (saved queries) of the database (columns TABLE_NAME, TABLE_TYPE).</summary>
    Public Function GetSchemaView(ByVal xStrConn As String) As DataTable
        Return GetSchema(xStrConn, "VIEW")
    End Function

    Private Function GetSchema(ByVal xStrConn As String, ByVal xType As String) As DataTable
        Dim Conn As New OleDbConnection(xStrConn)
        Try
            Conn.Open()
            Return Conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, xType})
        Finally
            Conn.Close()
        End Try
    End Function
#End Region

End Module
