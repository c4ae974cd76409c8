Imports System.Reflection
Imports FennoRel.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: the editor is started through its own Load, and
''' dialogs are answered by a timer that finds the open dialog and clicks its button.
''' </summary>
Friend Module Ui

    Private ReadOnly AnyMember As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>The messages that the answered message boxes showed, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Starts the editor as the program does (frmMain's default instance, shown), answering the
    ''' model dialog with the button of the given model.
    ''' </summary>
    Public Function StartEditor(Optional model As String = "TB-8") As frmMain
        CloseAll()
        Guard = New Answers()
        Dim frm As frmMain = MyProject.Forms.frmMain
        Using New Answers(Function(f) TypeOf f Is frmModelSelect AndAlso Click(f, model))
            frm.Show()
        End Using
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Starts the editor for a TB-8 and switches it to Advanced Options.</summary>
    Public Function StartAdvanced() As frmMain
        Dim frm As frmMain = StartEditor("TB-8")
        frm.AdvancedOptionsToolStripMenuItem.PerformClick()
        Return frm
    End Function

    ''' <summary>While a test runs, a dialog that nothing answers is noted and closed.</summary>
    Private Guard As Answers

    Public Sub CloseAll()
        If Guard IsNot Nothing Then Guard.Dispose()
        Guard = Nothing
        Messages.Clear()
        MyProject.Forms.frmMain = Nothing
        bSettingsDirty = False
    End Sub

    ''' <summary>Clicks the button (or message-box button) whose text is given, without "&amp;".</summary>
    Public Function Click(f As Control, text As String) As Boolean
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text AndAlso c.Visible Then
                ' clicked from the form's own message loop, so a dialog that the click opens is
                ' answered too
                c.BeginInvoke(New Action(AddressOf CType(c, Button).PerformClick))
                Return True
            End If
            If Click(c, text) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Answers a message box with the button given, noting its message.</summary>
    Public Function Reply(button As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", AnyMember)
                   If msg Is Nothing Then Return False
                   Messages.Add(CStr(msg.GetValue(f)))
                   Return Click(f, button)
               End Function
    End Function

    ''' <summary>Answers a file dialog with the file name given.</summary>
    Public Function ChooseFile(dlg As FileDialog, path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim combo As ComboBox = CType(GetType(FileDialog).GetField("fileNameComboBox", AnyMember).GetValue(dlg), ComboBox)
                   If combo.FindForm() IsNot f Then Return False
                   combo.Text = path
                   CType(GetType(FileDialog).GetField("openSaveButton", AnyMember).GetValue(dlg), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Raises a mouse press and release on a control, as a click on it does.</summary>
    Public Sub Press(c As Control, Optional button As MouseButtons = MouseButtons.Left)
        Dim e As New MouseEventArgs(button, 1, 1, 1, 0)
        GetType(Control).GetMethod("OnMouseDown", AnyMember).Invoke(c, {e})
        GetType(Control).GetMethod("OnMouseUp", AnyMember).Invoke(c, {e})
    End Sub

    ''' <summary>Raises a click on a control that has no PerformClick, such as a label.</summary>
    Public Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", AnyMember).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a key press on a form, as the keyboard does.</summary>
    Public Sub Key(f As Form, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", AnyMember).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' While it lives, answers each dialog that opens with the next handler that takes it.
    ''' </summary>
    Public Class Answers
        Implements IDisposable

        Private WithEvents Tmr As New Timer With {.Interval = 50}
        Private ReadOnly Pending As Queue(Of Func(Of Form, Boolean))

        Public Sub New(ParamArray handlers() As Func(Of Form, Boolean))
            Pending = New Queue(Of Func(Of Form, Boolean))(handlers)
            Tmr.Start()
        End Sub

        Public ReadOnly Property Done As Boolean
            Get
                Return Pending.Count = 0
            End Get
        End Property

        Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                If f.Visible AndAlso f.Modal Then
                    If Pending.Count > 0 AndAlso Pending.Peek()(f) Then
                        Pending.Dequeue()
                        Waited = 0
                        Return
                    End If
                    ' a dialog that nothing answers is closed after five seconds, so a test fails
                    ' instead of waiting for ever
                    Waited += 1
                    If Waited > 100 Then
                        Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", AnyMember)
                        Messages.Add("unanswered: " & f.Text & If(msg Is Nothing, "", ": " & CStr(msg.GetValue(f))))
                        If Not (Click(f, "Cancel") OrElse Click(f, "No") OrElse Click(f, "OK")) Then f.DialogResult = DialogResult.Cancel
                        Waited = 0
                    End If
                    Return
                End If
            Next
        End Sub

        Private Waited As Integer

        Public Sub Dispose() Implements IDisposable.Dispose
            Tmr.Stop()
            Tmr.Dispose()
        End Sub
    End Class

End Module
