Namespace My

    ' Start: the default instance FormTZ is the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.QUABERA.FormTZ
        End Sub
    End Class

End Namespace
