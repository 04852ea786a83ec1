Imports System.Drawing.Printing
Public Class frmPrintPreview
    Inherits System.Windows.Forms.Form


    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        mOwnerForm.Show()
        MyBase.OnClosed(e)
    End Sub

    Friend Sub New()

        '
        ' Richiesto per il supporto di Progettazione Windows Form
        '
        InitializeComponent()

    End Sub

    Private mOwnerForm As Form

    ''' <summary>
    ''' ownerForm must not be Nothing: it is hidden here and shown again when this form closes, and
    ''' OnClosed calls it without a check.
    ''' </summary>
    Public Overloads Sub Show(ByVal printDocument As PrintDocument, ByVal ownerForm As Form, ByVal nomeAnteprima As String)
        Dim Office2010Theme As Janus.Windows.Common.Office2010ControlRenderer = _
            Janus.Windows.Common.Office2010SchemeInformation.GetControlRenderer(Janus.Windows.Common.OfficeColorScheme.Unknown, System.Drawing.Color.Empty)

        Me.PrintPreviewControl1.BackColor = Office2010Theme.ControlColor
        Me.ribbon1.DocumentName = "Anteprima stampa: "
        Me.ribbon1.ApplicationName = printDocument.DocumentName
        Me.mOwnerForm = ownerForm
        mOwnerForm.Hide()
        Me.WindowState = FormWindowState.Maximized
        MyBase.Show()
        Me.Update()
        ' The document is set only after Show and Update, so the form is already drawn before the
        ' preview pages are generated.
        Me.PrintPreviewControl1.Document = printDocument
        Me.PrintPreviewControl1.AutoZoom = True
        ' Auto-zoom on by default.
    End Sub

    Private Sub PrintPreviewControl1_StartPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.StartPageChanged
        ' Page 0 is the first page, so Previous is off there. The designer also starts it off.
        ' Next is never disabled.
        Me.rcmdPreviousPage.Enabled = Me.PrintPreviewControl1.StartPage > 0
    End Sub

    ' The Click event procedure handles the ButtonCommand's Click events.
    Private Sub ribbon1_CommandClick(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles ribbon1.CommandClick
        Select Case e.Command.Key
            Case "rcmdPreviousPage"
                Me.PrintPreviewControl1.StartPage -= 1
                ' Decrement the PrintPreviewControl control's StartPage
                ' property to view the previous page.
            Case "rcmdNextPage"
                Me.PrintPreviewControl1.StartPage += 1
                ' Increment the PrintPreviewControl control's StartPage
                ' property to view the next page.
            Case "rcmdActualSize"
                Me.rcmdOnePage.Checked = False ' Display "not pressed".
                Me.rcmdTwoPages.Checked = False ' Display "not pressed".
                Me.PrintPreviewControl1.AutoZoom = False ' Turn auto-zoom off to respect the Zoom property setting.
                Me.PrintPreviewControl1.Zoom = 1.0 ' Zoom to 100% (1). Actual size.
            Case "rcmdOnePage"
                Me.rcmdActualSize.Checked = False ' Display "not pressed".
                Me.rcmdTwoPages.Checked = False ' Display "not pressed".
                Me.PrintPreviewControl1.AutoZoom = True ' Turn auto-zoom on.
                Me.PrintPreviewControl1.Rows = 1
                Me.PrintPreviewControl1.Columns = 1
            Case "rcmdTwoPages"
                Me.rcmdActualSize.Checked = False ' Display "not pressed".
                Me.rcmdOnePage.Checked = False ' Display "not pressed".
                Me.PrintPreviewControl1.AutoZoom = True ' Turn auto-zoom on.
                Me.PrintPreviewControl1.Rows = 1
                Me.PrintPreviewControl1.Columns = 2
            Case "rcmdPageSetup"
                Me.PageSetupDialog1.Document = Me.PrintPreviewControl1.Document ' Must associate page setup with document.
                If PageSetupDialog1.ShowDialog(Me) = DialogResult.OK Then
                    ' Associating the PageSetup's document with the
                    ' PrintPreviewDialog1's document
                    ' results in an increased preview control in the dialog!
                    Dim t As PrintDocument = Nothing
                    t = Me.PrintPreviewControl1.Document
                    ' Assigning the same document again does not rebuild the preview pages;
                    ' invalidating the preview does, so the new page settings show up.
                    Me.PrintPreviewControl1.Document = t
                    Me.PrintPreviewControl1.InvalidatePreview()
                End If
            Case "rcmdPrint"
                ' Any result other than Cancel goes on to print.
                If PrintDialog1.ShowDialog() = DialogResult.Cancel Then
                    Exit Sub
                End If

                ' Re-set the doc's printer setting to whatever the user selected in the dialog.
                Me.PrintPreviewControl1.Document.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                Me.PrintPreviewControl1.Document.Print()

                ' Closing after printing also brings the owner form back through OnClosed.
                Me.Close()

            Case "rcmdClose"
                Me.Close()
        End Select

    End Sub

End Class
