''' <summary>
''' A window of which the program keeps one instance (MainFun_APC615.APC615Frm_Event,
''' RWWords_APC615.APC615Frm_Translate): closing it only hides it, and showing it again captions
''' it in the current language.
''' </summary>
Public MustInherit Class KeptForm
    Inherits Form

    Protected MustOverride Sub SetCaptions()

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible Then SetCaptions()
        MyBase.OnVisibleChanged(e)
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
        MyBase.OnFormClosing(e)
    End Sub
End Class
