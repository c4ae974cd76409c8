' Lets the user pick whole banks, or one patch number across every bank, and on OK selects each
' matching entry in the patch list of frmOverrides. The group list is filled on load in a fixed
' order, and the OK handler maps selected positions back to banks or numbers by that order.
Option Explicit On

Public Class frmOvrMultiPatch
    Dim bDirty As Boolean = False
    Private Sub frmOvrMultiPatch_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon
        ' Positions 0 to 15 are banks and 16 to 25 are patch numbers, so this order must match the
        ' cases in butOK_Click.
        For i As Integer = 0 To 15
            Me.lstPatchGroup.Items.Add("All patches in bank " & BankLetter(i))
        Next
        For i As Integer = 0 To 9
            Me.lstPatchGroup.Items.Add("Patch " & i.ToString & " in all banks")
        Next
    End Sub
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Patches are numbered ten per bank, so patch 37 is bank 3, number 7, and is selected if
        ' group 3 or group 23 is chosen.
        For nPatch As Integer = 0 To 159
            Dim nBank As Integer = nPatch \ 10
            Dim nNum As Integer = nPatch Mod 10
            For nGrp As Integer = 0 To 9 + 16
                If Me.lstPatchGroup.SelectedIndices.Contains(nGrp) Then
                    Select Case nGrp
                        Case 0 To 15
                            If nBank = nGrp Then
                                ' Selections are only added, so entries already selected in the
                                ' overrides list stay selected.
                                frmOverrides.lstPatches.SetSelected(nPatch, True)
                            End If
                        Case 16 To 25
                            If nNum = nGrp - 16 Then
                                frmOverrides.lstPatches.SetSelected(nPatch, True)
                            End If
                    End Select
                End If
            Next
        Next
        Me.Close()
    End Sub
    Private Sub lstPatchGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPatchGroup.SelectedIndexChanged
        ' OK can be pressed only while at least one group is selected.
        Me.butOK.Enabled = Me.lstPatchGroup.SelectedItems.Count > 0
    End Sub
End Class
