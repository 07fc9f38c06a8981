Imports System.Reflection

''' <summary>
''' Answers the modal dialogs (MsgBox, MessageBox, the folder and save dialogs) that a handler
''' opens, one after another from a timer, and keeps the text each one showed. A path answers a
''' save dialog.
''' </summary>
Public Class Modal
    Implements IDisposable

    ''' <summary>
    ''' The text of each answered dialog, in the order the dialogs appeared.
    ''' </summary>
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answers As Queue(Of Object)
    ''' <summary>
    ''' A Windows Forms timer still ticks while a modal dialog runs its own message loop, so it can
    ''' answer the dialog that a handler is blocked on.
    ''' </summary>
    Private WithEvents Ticker As New Timer With {.Interval = 100}

    Public Sub New(ParamArray Answers() As Object)
        Me.Answers = New Queue(Of Object)(Answers)
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        ' ToList takes a copy first, because answering closes a dialog and changes OpenForms
        ' during the loop.
        For Each Dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            ' A message box keeps its text in the private field msgbox_text; a form without that
            ' field is recorded by its caption.
            Dim Field = Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(Field Is Nothing, Dialog.Text, Field.GetValue(Dialog)))
            ' Once the queue runs out, every further dialog gets OK.
            Dim Answer = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            If TypeOf Answer Is String Then
                ' A string answer goes into the save dialog's file name box, found as the combo
                ' box whose text ends in .txt, and the dialog is then accepted.
                AllControls(Dialog).OfType(Of ComboBox)().First(Function(b) b.Text.EndsWith(".txt")).Text = Answer
                Dialog.AcceptButton.PerformClick()
                Continue For
            End If
            ' A button matches by its DialogResult, or for OK by the text OK, which covers buttons
            ' that set no result.
            Dim Button = AllControls(Dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = Answer OrElse (Answer = DialogResult.OK AndAlso b.Text = "OK"))
            If Button Is Nothing Then
                ' With no matching button, setting DialogResult closes the modal form with that
                ' result.
                Dialog.DialogResult = Answer
            Else
                Button.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, yielding each control before its children.
    ''' </summary>
    Private Shared Iterator Function AllControls(Parent As Control) As IEnumerable(Of Control)
        For Each Child As Control In Parent.Controls
            Yield Child
            For Each Grandchild In AllControls(Child)
                Yield Grandchild
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the timer means a dialog that opens after the Using block is no longer
        ' answered.
        Ticker.Dispose()
    End Sub
End Class
