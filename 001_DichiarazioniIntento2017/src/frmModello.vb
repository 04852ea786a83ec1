<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so a Handles clause elsewhere in this partial class can bind to its
    ''' events, and assigning a new control to the field moves those bindings from the old control
    ''' to the new one.
    ''' </summary>
    Friend WithEvents optTIPOPLAFON_1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmdStampaModello2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdStampaModello1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdElimina1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAbout2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAbout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAbout As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace this edit box directly, not
    ''' only the form itself.
    ''' </summary>
    Friend WithEvents txtNUMERO As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblANNODICHIARAZIONE As System.Windows.Forms.Label
    Friend WithEvents optIMPORTAZIONI As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optACQUISTI As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents cmdHelp As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox11 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optDicRif3 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDicRif2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDicRif1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents lblAnomalia As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other fields here, it holds Nothing until assigned, and no handlers are hooked
    ''' while it is Nothing.
    ''' </summary>
    Friend WithEvents chkPOST0103 As Janus.Windows.EditControls.UICheckBox

End Class
