Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RDR2Tweaks.Mainform
        End Sub
    End Class
End Namespace
