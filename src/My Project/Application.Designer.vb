Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Open_Excel_File.frmOpenFile
        End Sub
    End Class
End Namespace
