Imports System.Reflection
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects

Public Class AppTests

    <Fact>
    Public Sub MenuOptionIsCreatedOnceAndReplacedBySetMenuOption()
        ' The first GetMenuOption creates an option, and later calls return that same instance
        ' until SetMenuOption replaces it.
        Dim button As New MenuToolBarButton("Novo")
        Dim created As CLS_MenuOptionInfo = button.GetMenuOption()
        Assert.NotNull(created)
        Assert.Same(created, button.GetMenuOption())

        Dim other As New CLS_MenuOptionInfo
        button.SetMenuOption(other)
        Assert.Same(other, button.GetMenuOption())

        ' Setting Nothing clears the option, so the next GetMenuOption creates a new one instead
        ' of returning the earlier instance.
        button.SetMenuOption(Nothing)
        Dim fresh As CLS_MenuOptionInfo = button.GetMenuOption()
        Assert.NotNull(fresh)
        Assert.NotSame(other, fresh)
    End Sub

    ''' <summary>
    ''' Exposes the protected OnCreateMainForm so the test can build MainForm without starting the
    ''' application.
    ''' </summary>
    Private Class StartedApplication
        Inherits My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartGivesEachToolBarButtonItsMenuOption()
        ' The private field is read by reflection because GetMenuOption would create an option on
        ' demand and so hide whether the constructor stored one.
        Dim given As FieldInfo = GetType(MenuToolBarButton).GetField("m_MenuOption", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim toolBar As ToolBar = New StartedApplication().CreateMainForm().Controls.OfType(Of ToolBar)().Single()

        Assert.True(toolBar.Buttons.Count >= 2)
        ' The MenuToolBarButton loop variable makes VB cast every button, so a plain ToolBarButton
        ' here would throw InvalidCastException.
        For Each button As MenuToolBarButton In toolBar.Buttons
            Assert.NotEmpty(button.Text)
            Assert.NotNull(given.GetValue(button))
        Next
    End Sub

    <Fact>
    Public Sub SettingsIsOneSynchronizedInstance()
        Assert.True(SettingsModule.Settings.IsSynchronized)
        ' Getting the same reference on two reads shows that Settings returns one shared instance.
        Assert.Same(SettingsModule.Settings, SettingsModule.Settings)
    End Sub

End Class
