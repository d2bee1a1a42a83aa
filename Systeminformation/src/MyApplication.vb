Namespace My

    ''' <summary>
    ''' The start of the program: the application framework opens Systeminfo as the main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.Systeminformation.Systeminfo
        End Sub

    End Class

End Namespace
