' Stand-in for the Janus.Windows.UI enums and format style the designers set.
Namespace Janus.Windows.UI
    Public Enum VisualStyle
        Office2007 = 6
        Office2010 = 7
        Office2013 = 8
    End Enum

    Public Enum InheritableBoolean
        [True] = 1
        [False] = 2
    End Enum

    Public Enum DropDownAnimation
        Fade = 1
    End Enum

    Public Enum TriState
        [True] = 1
    End Enum

    ''' <summary>The look of an item: bold and colour are applied where the item is shown.</summary>
    Public Class UIFormatStyle
        Public Property Alpha As Integer
        Public Property FontBold As TriState
        Public Property ForeColor As Color
    End Class
End Namespace

Namespace Janus.Windows.UI.Dock
    Public Enum PanelVisualStyle
        Office2003 = 3
        Office2007 = 6
        Office2013 = 8
    End Enum
End Namespace
