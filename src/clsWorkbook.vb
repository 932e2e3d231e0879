Public Class clsWorkbook
    Private _Path As String
    Private _Worksheets As List(Of String)

    Public Sub New(vPath As String)
        _Path = vPath
    End Sub

    Public ReadOnly Property Worksheets As List(Of String)
        Get
            Return _Worksheets
        End Get
    End Property

    ''' <summary>
    ''' Reads the worksheet names through the OLE DB provider. The provider names each worksheet
    ''' as the sheet name plus "$", in apostrophes where the name holds other characters than
    ''' letters, digits and underscores; Worksheets holds the plain names in the provider's order.
    ''' </summary>
    Public Sub GetTables()
        Dim vTableName As String

        _Worksheets = New List(Of String)
        Using vConnection As New OleDb.OleDbConnection(pcProvider & _Path & GetExtendedProperties())
            vConnection.Open()
            For Each vRow As DataRow In vConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows
                vTableName = CStr(vRow("TABLE_NAME")).Trim(CChar(pcApostrophe))
                ' Named ranges have no "$" at the end and are no worksheets.
                If vTableName.EndsWith("$") Then
                    _Worksheets.Add(vTableName.Substring(0, vTableName.Length - 1))
                End If
            Next
        End Using
    End Sub

    Private Function GetFileFormat() As enWorkbookFileFormat
        Select Case IO.Path.GetExtension(_Path).ToLowerInvariant()
            Case ".xlsm"
                Return enWorkbookFileFormat.Xlsm
            Case ".xlsb"
                Return enWorkbookFileFormat.Xlsb
            Case ".xls"
                Return enWorkbookFileFormat.Xls
            Case Else
                Return enWorkbookFileFormat.Xlsx
        End Select
    End Function

    Private Function GetExtendedProperties() As String
        Select Case GetFileFormat()
            Case enWorkbookFileFormat.Xlsm
                Return pcExtendedPropertiesXlsm
            Case enWorkbookFileFormat.Xlsb
                Return pcExtendedPropertiesXlsb
            Case enWorkbookFileFormat.Xls
                Return pcExtendedPropertiesXls
            Case Else
                Return pcExtendedPropertiesXlsx
        End Select
    End Function
End Class
