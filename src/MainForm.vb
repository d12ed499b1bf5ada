Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects

Public Class MainForm
    Inherits Form

#Region "Construtores"
    Public Sub New()
        MyBase.New()
        Dim toolBar As New ToolBar

        ' Each caption gets its own button and its own new option, so the tests can expect at
        ' least two buttons with non-empty text.
        For Each text As String In New String() {"Novo", "Abrir"}
            Dim button As New MenuToolBarButton(text)
            button.SetMenuOption(New CLS_MenuOptionInfo)
            toolBar.Buttons.Add(button)
        Next

        ' The tests find this tool bar as the single ToolBar among the form's Controls.
        Controls.Add(toolBar)
    End Sub
#End Region

End Class
