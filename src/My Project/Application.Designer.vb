Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DalnoVex.RSG
        End Sub
    End Class
End Namespace
