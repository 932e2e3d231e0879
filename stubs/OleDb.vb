' Stand-in for the Microsoft ACE OLE DB 12.0 provider, which runs on Windows only (Mono's
' System.Data.OleDb throws NotImplementedException). Built only where the OS is not Windows, with
' just the members clsWorkbook calls: it reads the sheet names from the workbook file itself,
' through ExcelDataReader, and for .xlsb from the BrtBundleSh records of xl/workbook.bin.
Imports ExcelDataReader

Namespace Global.System.Data.OleDb
    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Private Const _cBrtBundleSh As Integer = 156
        Private ReadOnly _Settings As New Common.DbConnectionStringBuilder()
        Private _SheetNames As List(Of String)

        Public Sub New(vConnectionString As String)
            _Settings.ConnectionString = vConnectionString
        End Sub

        Public Sub Open()
            Dim vFormat As String = CStr(_Settings("Extended Properties")).Split(";"c)(0)

            _SheetNames = New List(Of String)
            Using vStream As IO.Stream = IO.File.OpenRead(CStr(_Settings("Data Source")))
                If vFormat = "Excel 12.0" Then
                    ReadXlsbSheetNames(vStream)
                Else
                    Using vReader As IExcelDataReader = If(vFormat = "Excel 8.0", ExcelReaderFactory.CreateBinaryReader(vStream), ExcelReaderFactory.CreateOpenXmlReader(vStream))
                        Do
                            _SheetNames.Add(vReader.Name)
                        Loop While vReader.NextResult()
                    End Using
                End If
            End Using
        End Sub

        ''' <summary>
        ''' One row a worksheet, named as the provider names it: sheet name plus "$", in apostrophes
        ''' where the name holds other characters than letters, digits and underscores.
        ''' </summary>
        Public Function GetOleDbSchemaTable(vSchema As Guid, vRestrictions As Object()) As DataTable
            Dim vTable As New DataTable()

            vTable.Columns.Add("TABLE_NAME", GetType(String))
            For Each vName As String In _SheetNames
                If Text.RegularExpressions.Regex.IsMatch(vName, "^\w+$") Then
                    vTable.Rows.Add(vName & "$")
                Else
                    vTable.Rows.Add("'" & vName & "$'")
                End If
            Next
            Return vTable
        End Function

        Private Sub ReadXlsbSheetNames(vStream As IO.Stream)
            Dim vData As New IO.MemoryStream()

            Using vArchive As New IO.Compression.ZipArchive(vStream)
                vArchive.GetEntry("xl/workbook.bin").Open().CopyTo(vData)
            End Using
            vData.Position = 0
            Dim vReader As New IO.BinaryReader(vData)
            Do While vData.Position < vData.Length
                Dim vType As Integer = ReadVariableNumber(vReader, 2)
                Dim vRecord As Byte() = vReader.ReadBytes(ReadVariableNumber(vReader, 4))
                If vType = _cBrtBundleSh Then
                    ' hsState and iTabID, then strRelID (char count, -1 when null) and strName.
                    Dim vRelIdLength As Integer = BitConverter.ToInt32(vRecord, 8)
                    Dim vNameStart As Integer = 12 + Math.Max(vRelIdLength, 0) * 2
                    _SheetNames.Add(Text.Encoding.Unicode.GetString(vRecord, vNameStart + 4, BitConverter.ToInt32(vRecord, vNameStart) * 2))
                End If
            Loop
        End Sub

        ''' <summary>
        ''' Record type and size: seven bits a byte, low bits first, the high bit set while more follow.
        ''' </summary>
        Private Shared Function ReadVariableNumber(vReader As IO.BinaryReader, vMaxBytes As Integer) As Integer
            Dim vValue As Integer
            Dim vByte As Byte

            For vIndex As Integer = 0 To vMaxBytes - 1
                vByte = vReader.ReadByte()
                vValue = vValue Or ((vByte And &H7F) << (7 * vIndex))
                If vByte < &H80 Then Exit For
            Next
            Return vValue
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
