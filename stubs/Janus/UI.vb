' Stand-in for the Janus.Windows.UI enums the designers set.
Namespace Janus.Windows.UI
    Public Enum VisualStyle
        Standard = 0
        Office2003 = 3
        Office2007 = 6
        Office2010 = 7
        Office2013 = 8
    End Enum
End Namespace

Namespace Janus.Windows.UI.Dock
    Public Enum PanelVisualStyle
        Standard = 0
        Office2003 = 3
        Office2007 = 6
        Office2010 = 7
        Office2013 = 8
    End Enum
End Namespace
