''' <summary>
''' Lets the user choose or type an Excel workbook path, confirms the file exists and then lists its
''' worksheet names in the list box. Browse fills the path box from the file dialog and clears the
''' notes box. Check first validates the path, and CheckFileName writes its own message to the notes
''' box. Only when the path is valid does it read the worksheets through clsWorkbook, showing any
''' exception text in the notes box instead.
''' </summary>
Public Class frmOpenFile
    Private _ErrorMessage As String
    Private _Worksheets As List(Of String)

    Private Const _cExcelDatei As String = "Excel-Datei prüfen"
    Private Const _cFilterExcelFiles As String = "Excel-Arbeitsmappen (*.xls*)|*.xls*"

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck.Click
        tboHinweise.Text = Nothing
        ' AndAlso skips GetWorksheets when the path check fails, so the existence message is never
        ' overwritten by a workbook error.
        If CheckFileName() AndAlso Not GetWorksheets() Then
            tboHinweise.Text = _ErrorMessage
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ofdWorkbook.Filter = _cFilterExcelFiles

        If ofdWorkbook.ShowDialog = DialogResult.OK Then
            tboDateiname.Text = ofdWorkbook.FileName
            tboHinweise.Text = Nothing
        End If
    End Sub

    Private Function CheckFileName() As Boolean
        Dim vRetVal As Boolean
        Dim vMessage As String

        vMessage = Nothing
        If tboDateiname.TextLength > 0 Then
            If clsFunctions.FileExists(tboDateiname.Text) Then
                vRetVal = True
            Else
                vMessage = "Die angegebene Arbeitsmappe existiert nicht."
            End If
        Else
            vMessage = "Geben Sie bitte zunächst die zu prüfende Arbeitsmappe ein."
        End If

        ' On success vMessage is still Nothing, so this also clears the notes box.
        tboHinweise.Text = vMessage
        Return vRetVal
    End Function

    Public Function GetWorksheets() As Boolean
        Dim vRetVal As Boolean

        vRetVal = True
        Try
            _ErrorMessage = String.Empty

            Dim vWorkbook As New clsWorkbook(tboDateiname.Text)

            vWorkbook.GetTables()
            _Worksheets = vWorkbook.Worksheets
            vWorkbook = Nothing

            ' Binding the list to the data source replaces any worksheet names shown from an
            ' earlier check.
            lboWorksheets.DataSource = _Worksheets
        Catch vException As Exception
            vRetVal = False
            ' Failures are reported through the return value and _ErrorMessage, so the caller
            ' decides where the message is shown.
            _ErrorMessage = vException.Message
        End Try

        Return vRetVal
    End Function
End Class
