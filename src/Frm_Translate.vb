Imports APC.Common

''' <summary>
''' Writes the controller's LCD language strings from a text file, one string a line. Steps 12 to
''' 14 of MainWork_APC615 do the writing; WriteFlashString re-enables Button2 when done.
''' </summary>
Public Class Frm_Translate
    Inherits KeptForm

    Friend WithEvents Button2 As New Button
    Friend WithEvents Label1 As New Label

    Public Sub New()
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        ClientSize = New Size(480, 50)
        Button2.SetBounds(12, 12, 150, 25)
        Label1.SetBounds(170, 17, 300, 20)
        Label1.AutoEllipsis = True
        Controls.AddRange(New Control() {Button2, Label1})
        SetCaptions()
    End Sub

    Protected Overrides Sub SetCaptions()
        Text = LangText("语言", "語言", "Language")
        Button2.Text = LangText("写入语言文件…", "寫入語言檔案…", "Write language file…")
        Label1.Text = ZK.LanguagePath
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Using Dlg As New OpenFileDialog
            Dlg.Filter = "Text (*.txt)|*.txt|*.*|*.*"
            If Dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            WriteLanguage(Dlg.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Builds ZK.MenuString from the file (UTF-8) and requests the write.
    ''' </summary>
    Public Sub WriteLanguage(ByVal path As String)
        ZK.LanguagePath = path
        ZK.MenuString = ""
        ZK.WriteChinese = False
        For Each Line As String In IO.File.ReadAllLines(path, System.Text.Encoding.UTF8)
            WriteZiKu(Line)
        Next
        ZK.WritingLang = True
        If ZK.WriteChinese Then
            ComCmd.WriteClearFlash = True
            ComCmd.WriteChars = True
        End If
        ComCmd.WriteLangString = True
        Define_APC615.ProgressBar.Visible = True
        Button2.Enabled = False
        Label1.Text = path
    End Sub
End Class
