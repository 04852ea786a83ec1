' Stand-in for Janus.Windows.EditControls: each control is the WinForms control that does the same work.
Namespace Janus.Windows.EditControls

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property VisualStyle As Janus.Windows.UI.Dock.PanelVisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIButton
        Inherits Button

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
        Public Property ImageSize As Size
    End Class

End Namespace
