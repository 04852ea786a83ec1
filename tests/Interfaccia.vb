' Test helper: answers the message boxes and dialogs the program opens while a test drives its forms,
' and pumps the message loop until a condition holds. Tests run one at a time on their own thread.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Risponditore
    Implements IDisposable

    ''' <summary>Text of each message box seen, in order.</summary>
    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly Risposte As New Queue(Of DialogResult)
    Private ReadOnly Azioni As New List(Of Func(Of Form, Boolean))
    Private WithEvents Orologio As New Timer With {.Interval = 50}

    ''' <summary>Each message box gets the next answer, OK once they are used up.</summary>
    Public Sub New(ParamArray risposte() As DialogResult)
        For Each r In risposte
            Me.Risposte.Enqueue(r)
        Next
        Orologio.Start()
    End Sub

    ''' <summary>Runs azione on each other form that opens, until it answers True.</summary>
    Public Sub Quando(azione As Func(Of Form, Boolean))
        Azioni.Add(azione)
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messaggi.Add(If(testo IsNot Nothing, CStr(testo.GetValue(f)), f.Text))
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            Else
                For Each a In Azioni.ToList()
                    If a(f) Then Azioni.Remove(a)
                Next
            End If
        Next
    End Sub

    ''' <summary>Pumps messages until condizione holds or the time runs out.</summary>
    Public Shared Function Attendi(condizione As Func(Of Boolean), Optional secondi As Integer = 15) As Boolean
        Dim Fine = Date.Now.AddSeconds(secondi)
        Do Until condizione()
            If Date.Now > Fine Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Accepts a Mono file dialog with this file name, or a folder dialog as it opens.</summary>
    Public Shared Function Scegli(f As Form, Optional File As String = Nothing) As Boolean
        If f.AcceptButton Is Nothing OrElse f.GetType().Assembly IsNot GetType(Form).Assembly Then Return False
        Dim Nome = Tutti(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If If(File Is Nothing, Not Tutti(f).OfType(Of TreeView).Any(), Nome Is Nothing) Then Return False
        If File IsNot Nothing Then Nome.Text = File
        f.AcceptButton.PerformClick()
        Return True
    End Function

    ''' <summary>The control and all the controls inside it.</summary>
    Public Shared Function Tutti(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Tutti(x)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Stop()
        Orologio.Dispose()
    End Sub
End Class
