' A toolbar button that also carries an icon, a font and a menu option record, which is created
' empty on first read if none was set, so GetMenuOption never returns Nothing.
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.EntityObjects

Public NotInheritable Class MenuToolBarButton
    Inherits ToolBarButton

#Region "Atributos"
    Public ButtonIcon As Icon
    Public ButtonFont As Font
    Private m_MenuOption As CLS_MenuOptionInfo
#End Region

#Region "Construtores"
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(text As String)
        MyBase.New(text)
    End Sub
#End Region

#Region "Métodos"
    Public Function GetMenuOption() As CLS_MenuOptionInfo
        If m_MenuOption Is Nothing Then
            m_MenuOption = New CLS_MenuOptionInfo
        End If

        Return m_MenuOption
    End Function

    Public Sub SetMenuOption(menuOption As CLS_MenuOptionInfo)
        ' Passing Nothing here makes the next GetMenuOption call create a new empty option.
        m_MenuOption = menuOption
    End Sub
#End Region

End Class
