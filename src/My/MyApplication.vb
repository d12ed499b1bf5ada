Namespace My

    Partial Friend Class MyApplication

#Region "Construtores"
        Public Sub New()
            MyBase.New()
            ' With this set, settings are written back when the application shuts down.
            Me.SaveMySettingsOnExit = True
        End Sub
#End Region

#Region "Métodos"
        Protected Overrides Sub OnCreateMainForm()
            ' Reading Settings registers its auto-save on Shutdown.
            Dim appSettings As MySettings = Global.SettingsModule.Settings
            ' The form assigned here is the one the framework shows; the test subclass calls this
            ' method directly and then reads the form back.
            Me.MainForm = New Global.MainForm
        End Sub
#End Region
    End Class
End Namespace
