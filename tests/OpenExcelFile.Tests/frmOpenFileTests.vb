''' <summary>
''' Goes through frmOpenFile as the program starts it and as a user clicks its buttons.
''' </summary>
Public Class frmOpenFileTests
    ''' <summary>
    ''' StartProbe inherits the application class so that its protected OnCreateMainForm can be
    ''' called, which builds the main form as program start does, without running a message loop.
    ''' </summary>
    Private Class StartProbe
        Inherits Global.Open_Excel_File.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub Start_OpensMainFormWithBrowseIcon()
        Using vForm As frmOpenFile = New StartProbe().CreateMainForm()
            Assert.Equal("Excel-Arbeitsmappe öffnen", vForm.Text)
            Assert.NotNull(vForm.btnBrowse.Image)
        End Using
    End Sub

    <Theory>
    <InlineData("", "Geben Sie bitte zunächst die zu prüfende Arbeitsmappe ein.")>
    <InlineData("Workbooks/Fehlt.xlsx", "Die angegebene Arbeitsmappe existiert nicht.")>
    Public Sub Check_WithoutWorkbook_ShowsNote(vPath As String, vNote As String)
        ' Each case pairs a path with the exact note the check must show in tboHinweise.
        Using vForm As frmOpenFile = Check(vPath)
            Assert.Equal(vNote, vForm.tboHinweise.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("Mappe.xlsx")>
    <InlineData("Mappe.xlsm")>
    <InlineData("Mappe.xlsb")>
    <InlineData("Mappe.xls")>
    Public Sub Check_Workbook_ListsPlainSheetNames(vFile As String)
        ' Each of the four formats must list the same plain names. "Mein Blatt" holds a space, so
        ' the provider form is 'Mein Blatt$', and GetTables has to strip both the apostrophes and
        ' the "$".
        Using vForm As frmOpenFile = Check(Workbook(vFile))
            Assert.Equal({"Daten", "Mein Blatt"}, vForm.lboWorksheets.Items.Cast(Of String)())
            Assert.Equal("", vForm.tboHinweise.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Check_TextFileAsWorkbook_ShowsErrorAndListsNothing()
        ' Only some note is required here, not its wording.
        Using vForm As frmOpenFile = Check(Workbook("KeineMappe.xlsx"))
            Assert.NotEmpty(vForm.tboHinweise.Text)
            Assert.Empty(vForm.lboWorksheets.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_ClosesForm()
        Dim vForm As New frmOpenFile()

        vForm.Show()
        vForm.btnCancel.PerformClick()
        Assert.True(vForm.IsDisposed)
    End Sub

    Private Shared Function Workbook(vFile As String) As String
        ' Test workbooks sit in a Workbooks folder under the test run's base directory.
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Workbooks", vFile)
    End Function

    Private Shared Function Check(vPath As String) As frmOpenFile
        Dim vForm As New frmOpenFile()

        ' The form is shown first because PerformClick does nothing on a button that cannot be
        ' selected.
        vForm.Show()
        vForm.tboDateiname.Text = vPath
        vForm.btnCheck.PerformClick()
        Return vForm
    End Function
End Class
