Namespace My

    ' The compiler's Sub Main (MyType WindowsForms) runs My.Application, which opens this main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Phototagger.frmmain
        End Sub

    End Class

End Namespace
