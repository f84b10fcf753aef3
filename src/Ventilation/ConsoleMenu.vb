Namespace Ventilation
''' <summary>
''' The missing menu module that the caption window GridForm calls: the list of menu windows
''' open at the moment (each enters it when it loads and leaves it when it closes) and the two
''' fonts of the menu captions and the key captions.
''' </summary>
Friend Module ConsoleMenu
    Friend ReadOnly OpenMenus As New List(Of Form)
    Friend ReadOnly Menu_Font As Font = SystemFonts.MenuFont
    Friend ReadOnly Key_Font As New Font(SystemFonts.DefaultFont, FontStyle.Bold)

    Friend Sub Menu_Enter(ByVal menu As Form)
        OpenMenus.Add(menu)
    End Sub

    Friend Sub Menu_Leave(ByVal menu As Form)
        OpenMenus.Remove(menu)
    End Sub
End Module
End Namespace
