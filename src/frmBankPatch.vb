''' <summary>
''' Shows a picker of 160 patch slots as a grid of labels, 16 rows lettered A to P by 10 columns
''' numbered 0 to 9, where slot index is row times 10 plus column. Slots for which BankPatchInUse is
''' true are drawn plain, borderless and disabled, so only the others can be picked. Hovering paints
''' a slot red, and leaving restores the highlight only on the current BankPatchSelection. A click
''' writes BankPatchSelected, BankPatchSelection and the check box state into BankPatchSetBank and
''' closes the form, so the caller reads those shared values afterwards.
''' </summary>
Public Class frmBankPatch

    Private Sub frmBankPatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iPatch As Integer
        Me.Icon = frmMain.Icon

        For i As Integer = 0 To _
                 15

            For j As Integer = 0 To _
                    9
                iPatch = (i * 10) + j

                ' Cells are 30 by 20 with a 5 pixel gap, offset 12 across and 48 down; for example
                ' i=2, j=7 gives label "C7", index 27, at (257, 98).
                AddLabel(j * (30 + 5) + 12, i * (20 + 5) + 48, Chr(i + 65) & j.ToString, iPatch, Not BankPatchInUse((i * 10) + j))
            Next
        Next
        chkSetBank.Checked = BankPatchSetBank
    End Sub


    Private Sub AddLabel(ByVal x As Integer, ByVal y As Integer, ByVal txt As String, _
                        ByVal ind As Integer, ByVal bIsEnabled As Boolean)

        Dim vMyLabel As New Label

        With vMyLabel
            .Size = New Size(30, 20)
            .Location = New System.Drawing.Point(x, y)
            .Text = txt
            .TextAlign = ContentAlignment.MiddleCenter
            .Tag = ind.ToString
            .Font = New Drawing.Font(vMyLabel.Font, IIf(bIsEnabled, FontStyle.Bold, FontStyle.Regular))
            .ForeColor = Color.White
            ' The slot already selected keeps the clrPatchOff background so the current choice
            ' stays visible.
            If ind = BankPatchSelection Then
                .BackColor = clrPatchOff
            Else
                .BackColor = Color.Transparent
            End If
            .BorderStyle = IIf(bIsEnabled, BorderStyle.FixedSingle, BorderStyle.None)
            .Enabled = bIsEnabled
        End With

        AddHandler vMyLabel.MouseEnter, AddressOf MyLabel_MouseEnter
        AddHandler vMyLabel.MouseLeave, AddressOf MyLabel_MouseLeave
        AddHandler vMyLabel.Click, AddressOf MyLabel_MouseClick

        Me.Controls.Add(vMyLabel)

    End Sub

    Private Sub MyLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Late-bound property access on the sender, so this relies on Option Strict being off.
        sender.Backcolor = Color.FromArgb(204, 0, 0)
    End Sub

    Private Sub MyLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Tag holds the index as text, set in AddLabel, and is compared back to the selection to
        ' choose the restored colour.
        If CInt(sender.Tag) = BankPatchSelection Then
            sender.Backcolor = clrPatchOff
        Else
            sender.Backcolor = Color.Transparent
        End If
    End Sub

    Private Sub MyLabel_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        BankPatchSelected = True
        BankPatchSelection = sender.tag
        BankPatchSetBank = chkSetBank.Checked
        Me.Close()
    End Sub

End Class
