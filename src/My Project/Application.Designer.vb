Namespace My

    Partial Friend Class MyApplication

        'Opens frmMain as the main window when the application framework starts.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.EP_DiceRoller.frmMain
        End Sub

    End Class

End Namespace
