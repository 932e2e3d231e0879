<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenFile
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.tboDateiname = New System.Windows.Forms.TextBox()
        Me.gboSheets = New System.Windows.Forms.GroupBox()
        Me.lboWorksheets = New System.Windows.Forms.ListBox()
        Me.gboHinweise = New System.Windows.Forms.GroupBox()
        Me.tboHinweise = New System.Windows.Forms.TextBox()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ofdWorkbook = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.gboSheets.SuspendLayout()
        Me.gboHinweise.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.tboDateiname)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(422, 94)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Excel-Arbeitsmappe"
        '
        'btnBrowse
        '
        Me.btnBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBrowse.Image = My.Resources.Resources.openfolderHS
        Me.btnBrowse.Location = New System.Drawing.Point(378, 21)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(27, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.TabStop = False
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'tboDateiname
        '
        Me.tboDateiname.Location = New System.Drawing.Point(10, 21)
        Me.tboDateiname.Multiline = True
        Me.tboDateiname.Name = "tboDateiname"
        Me.tboDateiname.Size = New System.Drawing.Size(362, 62)
        Me.tboDateiname.TabIndex = 1
        '
        'gboSheets
        '
        Me.gboSheets.Controls.Add(Me.lboWorksheets)
        Me.gboSheets.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.gboSheets.Location = New System.Drawing.Point(13, 113)
        Me.gboSheets.Name = "gboSheets"
        Me.gboSheets.Size = New System.Drawing.Size(422, 155)
        Me.gboSheets.TabIndex = 3
        Me.gboSheets.TabStop = False
        Me.gboSheets.Text = "Tabellenblätter"
        '
        'lboWorksheets
        '
        Me.lboWorksheets.FormattingEnabled = True
        Me.lboWorksheets.ItemHeight = 15
        Me.lboWorksheets.Location = New System.Drawing.Point(10, 21)
        Me.lboWorksheets.Name = "lboWorksheets"
        Me.lboWorksheets.Size = New System.Drawing.Size(362, 124)
        Me.lboWorksheets.TabIndex = 0
        '
        'gboHinweise
        '
        Me.gboHinweise.Controls.Add(Me.tboHinweise)
        Me.gboHinweise.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.gboHinweise.Location = New System.Drawing.Point(13, 274)
        Me.gboHinweise.Name = "gboHinweise"
        Me.gboHinweise.Size = New System.Drawing.Size(422, 155)
        Me.gboHinweise.TabIndex = 4
        Me.gboHinweise.TabStop = False
        Me.gboHinweise.Text = "Hinweise"
        '
        'tboHinweise
        '
        Me.tboHinweise.BackColor = System.Drawing.Color.AliceBlue
        Me.tboHinweise.Location = New System.Drawing.Point(10, 21)
        Me.tboHinweise.Multiline = True
        Me.tboHinweise.Name = "tboHinweise"
        Me.tboHinweise.ReadOnly = True
        Me.tboHinweise.Size = New System.Drawing.Size(362, 128)
        Me.tboHinweise.TabIndex = 0
        '
        'btnCheck
        '
        Me.btnCheck.Location = New System.Drawing.Point(84, 441)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(92, 25)
        Me.btnCheck.TabIndex = 5
        Me.btnCheck.Text = "&Prüfen"
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(212, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmOpenFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(447, 485)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCheck)
        Me.Controls.Add(Me.gboHinweise)
        Me.Controls.Add(Me.gboSheets)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpenFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel-Arbeitsmappe öffnen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gboSheets.ResumeLayout(False)
        Me.gboHinweise.ResumeLayout(False)
        Me.gboHinweise.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents tboDateiname As TextBox
    Friend WithEvents gboSheets As GroupBox
    Friend WithEvents lboWorksheets As ListBox
    Friend WithEvents gboHinweise As GroupBox
    Friend WithEvents tboHinweise As TextBox
    Friend WithEvents btnCheck As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ofdWorkbook As OpenFileDialog
End Class
