' Runs a startup chooser that hands back the user's choice in the shared strModel variable instead
' of a return value. A model button stores its caption, Open stores "Open", and a recent-file
' entry stores that file's path. When bStartupSelect is set and a recent file exists, Open pops up
' a recent-file menu instead of closing at once.
Imports System.IO

Public Class frmModelSelect

    Private Sub frmModelSelect_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon
        ' Cleared on load so that closing the window without choosing leaves strModel empty.
        strModel = ""
    End Sub

    Private Sub but_Click(sender As Object, e As System.EventArgs) Handles butTB5.Click, butTB6P.Click, butTB8.Click, butTB11P.Click, butTB12.Click
        ' The caption itself is the result, so editing a button's text changes what the caller
        ' receives.
        strModel = sender.text
        Me.Close()
    End Sub

    Private Sub butOpen_Click(sender As Object, e As System.EventArgs) Handles butOpen.Click
        ' An empty MRU1 is taken to mean there are no recent files at all, so the plain "Open"
        ' result is used.
        If Not bStartupSelect Or My.Settings.MRU1 = "" Then
            strModel = "Open"
            Me.Close()
        Else
            ShowStartupMRUs()
            ' Shows the menu at 24 pixels in from the button's right edge and 8 down, in button
            ' coordinates.
            mnuFile.Show(sender, New Point(sender.Width - 24, 8))
        End If
    End Sub

    Private Sub but_MouseEnter(sender As Object, e As System.EventArgs) Handles butOpen.MouseEnter, butTB12.MouseEnter, butTB11P.MouseEnter, butTB8.MouseEnter, butTB6P.MouseEnter, butTB5.MouseEnter
        HighlightEmulator(sender, True)
    End Sub

    Private Sub but_MouseLeave(sender As Object, e As System.EventArgs) Handles butOpen.MouseLeave, butTB12.MouseLeave, butTB11P.MouseLeave, butTB8.MouseLeave, butTB6P.MouseLeave, butTB5.MouseLeave
        HighlightEmulator(sender, False)
    End Sub
    Private Sub HighlightEmulator(ByVal sender As Button, state As Boolean)
        If state = True Then
            sender.BackColor = Color.FromArgb(255, 192, 64)
            sender.ForeColor = Color.FromArgb(0, 0, 0)
            sender.Cursor = Cursors.Hand
        Else
            sender.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            sender.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            sender.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ShowStartupMRUs()
        ' The separator depends only on the first slot.
        mnuSep.Visible = My.Settings.MRU1 <> ""
        mnuMRU1.Visible = My.Settings.MRU1 <> ""
        mnuMRU2.Visible = My.Settings.MRU2 <> ""
        mnuMRU3.Visible = My.Settings.MRU3 <> ""
        mnuMRU4.Visible = My.Settings.MRU4 <> ""
        mnuMRU5.Visible = My.Settings.MRU5 <> ""
        mnuMRU1.Text = FilenameOnly(My.Settings.MRU1)
        mnuMRU2.Text = FilenameOnly(My.Settings.MRU2)
        mnuMRU3.Text = FilenameOnly(My.Settings.MRU3)
        mnuMRU4.Text = FilenameOnly(My.Settings.MRU4)
        mnuMRU5.Text = FilenameOnly(My.Settings.MRU5)
    End Sub

    Private Sub mnuMRU_Click(sender As Object, e As System.EventArgs) Handles mnuMRU1.Click, mnuMRU2.Click, mnuMRU3.Click, mnuMRU4.Click, mnuMRU5.Click
        Dim MRUnum As Integer = 0
        ' The slot is found from the item's Name, so a renamed item leaves MRUnum at 0 and the
        ' click does nothing.
        Select Case sender.Name
            Case "mnuMRU1" : MRUnum = 1
            Case "mnuMRU2" : MRUnum = 2
            Case "mnuMRU3" : MRUnum = 3
            Case "mnuMRU4" : MRUnum = 4
            Case "mnuMRU5" : MRUnum = 5
        End Select
        If MRUnum > 0 Then
            ' A missing file only shows a warning and keeps the dialog open.
            If File.Exists(GetMru(MRUnum)) Then
                strModel = GetMru(MRUnum)
                Me.Close()
            Else
                MessageBox.Show("Cannot find file:" & Chr(10) & GetMru(MRUnum), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub mnuSelect_Click(sender As System.Object, e As System.EventArgs) Handles mnuSelect.Click
        strModel = "Open"
        Me.Close()
    End Sub

End Class
