''' <summary>
''' Shared constants for building OLE DB connection strings to Excel workbooks through the ACE
''' provider. The provider prefix is followed by the workbook path and then one Extended Properties
''' suffix matching the file format. HDR=YES makes the first row of each sheet serve as column
''' names.
''' </summary>
Module modDefinitions
    Public Enum enWorkbookFileFormat
        Xlsx = 0
        Xlsm = 1
        Xlsb = 2
        Xls = 4
    End Enum

    Public Const pcExtensionExcel As String = ".xls*"
    Public Const pcPlaceholderSign As String = "%%"
    Public Const pcApostrophe As String = "'"

    Public Const pcProvider As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public Const pcExtendedPropertiesXlsx As String = ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"            '.xlsx file format
    Public Const pcExtendedPropertiesXlsm As String = ";Extended Properties=""Excel 12.0 Macro;HDR=YES"";"          '.xlsm file format
    Public Const pcExtendedPropertiesXlsb As String = ";Extended Properties=""Excel 12.0;HDR=YES"";"                '.xlsb file format
    Public Const pcExtendedPropertiesXls As String = ";Extended Properties=""Excel 8.0;HDR=YES"";"                 '.xls file format
End Module
