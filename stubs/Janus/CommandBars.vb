' Stand-in for Janus.Windows.UI.CommandBars: the command manager's bars are tool strips (a menu bar for
' CommandBarType.Menu) inside rebar panels. A bar's command takes its text, image and sub-commands from
' the manager's command with the same key; clicking it raises the manager's CommandClick.
Namespace Janus.Windows.UI.CommandBars

    Public Enum CommandBarType
        Menu = 1
    End Enum

    Public Enum CommandStyle
        Image = 1
    End Enum

    Public Enum CommandType
        Separator = 1
    End Enum

    Public Class UICommandManager
        Inherits Component
        Implements ISupportInitialize

        Public Event CommandClick(ByVal sender As Object, ByVal e As CommandEventArgs)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property TopRebar As UIRebar
        Public Property BottomRebar As UIRebar
        Public Property LeftRebar As UIRebar
        Public Property RightRebar As UIRebar
        Public Property BuiltInTextsData As String
        Public ReadOnly Property CommandBars As New UICommandBarCollection
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property ContainerControl As ContainerControl
        Public ReadOnly Property EditContextMenu As New UIContextMenu
        Public Property Id As Guid
        Public Property ImageList As ImageList
        ''' <summary>
        ''' ShowAddRemoveButton, ShowCustomizeButton, BuiltInTextsData, EditContextMenu and
        ''' VisualStyle are only stored here. No customize or add/remove button appears and no
        ''' visual style is applied, as the library would do.
        ''' </summary>
        Public Property ShowAddRemoveButton As InheritableBoolean
        Public Property ShowCustomizeButton As InheritableBoolean
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub Clic(ByVal Comando As UICommand)
            RaiseEvent CommandClick(Me, New CommandEventArgs(Comando))
        End Sub

        ''' <summary>The manager's own command with this key (text, image, sub-commands).</summary>
        Friend Function Definizione(ByVal Comando As UICommand) As UICommand
            Return If(Commands.Find(Function(c) c.Key = Comando.Key), Comando)
        End Function
    End Class

    Public Class UIRebar
        Inherits Panel
        Implements ISupportInitialize

        Public Property CommandManager As UICommandManager
        Public ReadOnly Property CommandBars As New UICommandBarCollection
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UICommandBar
        Inherits ToolStrip
        Implements ISupportInitialize

        Public Sub New()
            MyBase.New()
            Dock = DockStyle.None
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public Property CommandBarType As CommandBarType
        Public Property CommandManager As UICommandManager
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property FullRow As Boolean
        Public Property Key As String
        Public Property LockCommandBar As InheritableBoolean
        Public Property RowIndex As Integer
        Public Property ShowCustomizeButton As InheritableBoolean
        Public Property ShowToolTips As InheritableBoolean
        Public Property AllowClose As InheritableBoolean
        Public Property Animation As DropDownAnimation
        Public Property CommandsStyle As CommandStyle
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Puts the bar's commands on it, once the designer has set them.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Items.Clear()
            For Each Comando As UICommand In Commands
                Items.Add(Voce(Comando, CommandBarType = CommandBarType.Menu))
            Next
        End Sub

        Private Function Voce(ByVal Comando As UICommand, ByVal ComeMenu As Boolean) As ToolStripItem
            If Comando.CommandType = CommandType.Separator Then Return New ToolStripSeparator()
            Dim Definito As UICommand = CommandManager.Definizione(Comando)
            Dim Elemento As ToolStripItem
            If ComeMenu OrElse Definito.Commands.Count > 0 Then
                Dim Menu As New ToolStripMenuItem
                For Each Figlio As UICommand In Definito.Commands
                    Menu.DropDownItems.Add(Voce(Figlio, True))
                Next
                Elemento = Menu
            Else
                Elemento = New ToolStripButton()
            End If
            ' The text is set whatever CommandsStyle says, so a bar set to CommandStyle.Image
            ' shows its text beside the image, where the library shows the image alone.
            Elemento.Text = Definito.Text
            Elemento.ToolTipText = If(Comando.ToolTipText, Definito.ToolTipText)
            If CommandManager.ImageList IsNot Nothing AndAlso Definito.ImageIndex >= 0 AndAlso Definito.ImageIndex < CommandManager.ImageList.Images.Count Then
                Elemento.Image = CommandManager.ImageList.Images(Definito.ImageIndex)
            End If
            If Definito.Commands.Count = 0 Then AddHandler Elemento.Click, Sub() CommandManager.Clic(Comando)
            Return Elemento
        End Function
    End Class

    Public Class UICommand
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property Name As String
        Public Property Text As String
        Public Property ToolTipText As String
        Public Property CommandType As CommandType
        Public Property ImageIndex As Integer = -1
        Public ReadOnly Property Commands As New UICommandCollection
    End Class

    Public Class UICommandCollection
        Inherits List(Of UICommand)
    End Class

    Public Class UICommandBarCollection
        Inherits List(Of UICommandBar)
    End Class

    Public Class UIContextMenu
        Public Property Key As String
    End Class

    Public Class CommandEventArgs
        Inherits EventArgs

        Private ReadOnly Comando As UICommand

        Friend Sub New(ByVal Comando As UICommand)
            Me.Comando = Comando
        End Sub

        Public ReadOnly Property Command As UICommand
            Get
                Return Comando
            End Get
        End Property
    End Class

End Namespace
