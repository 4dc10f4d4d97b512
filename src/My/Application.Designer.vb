Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SP_Model_Swapper.Main
        End Sub
    End Class
End Namespace
