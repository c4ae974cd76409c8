' Adapts the footswitch editor to the selected controller model, then shows and edits the
' assignment of each footswitch on the current page. InitModel must run first for a model. It sets
' FSW_PER_PAGE, PAGE_COUNT and HAS_ONBOARD_PEDAL, shows or hides buttons, and marks the usable
' ones through their Boolean Tag, which DisplayFsw reads to decide which assignments to draw. A
' button click, a mouse release on a button, or a click on either of its labels ends in FswMenu.
' FswMenu decodes the footswitch's two bytes in Data, enables, disables and checks mnuFsw entries
' through the Check helpers, and shows the menu beside the button. InitModel, DisplayFsw and
' FswMenu all hold bSetData False while they change controls.
Partial Public Class frmMain
    Inherits Form
    Implements IMessageFilter

    ''' <summary>
    ''' Rebuilds the layout for strModel: the picture, button set and labels, page tab count, page
    ''' menus and the two drop-down lists. The tab is reset to the first page before any
    ''' page-dependent state is set.
    ''' </summary>
    Private Sub InitModel()
        ' bSetData stays False until every list below is refilled and is set True only as the last
        ' step, so code that tests it sees the form as mid-update throughout.
        bSetData = False

        ' choose the model image
        Select Case strModel
            Case "TB-5" : labModelPic.Image = imgModels.Images(0)
            Case "TB-6P" : labModelPic.Image = imgModels.Images(1)
            Case "TB-8" : labModelPic.Image = imgModels.Images(2)
            Case "TB-11P" : labModelPic.Image = imgModels.Images(3)
            ' Any model string not matched above falls through to image 4 here and to the Case
            ' Else layout below.
            Case Else : labModelPic.Image = imgModels.Images(4)
        End Select

        ' set the model name in the top corner of the window
        labModel.Text = strModel

        ' erase the patch info
        labBody.Text = "BJ Devices MFC Model " & strModel & vbNewLine

        ' move to the first page
        tabFswPage.SelectedTab = TabPage1

        ' set FSW_PER_PAGE
        Dim nStep As Integer

        ' Each branch sets the values the rest of the class reads: FSW_PER_PAGE feeds the slot
        ' arithmetic in FswMenu, and PAGE_COUNT drives the tab and menu setup below. Visible and
        ' Tag are set together on every button a branch shows or hides, because DisplayFsw tests
        ' Tag, not Visible.
        Select Case strModel
            Case "TB-5" ' max.5 fsw per page (inc. Up/Down) / Up/Down are #11/#13

                nStep = 5

                FSW_PER_PAGE = 5
                ' PAGE_COUNT of 4 makes the code below insert TabPage4 and show the Page 4 menu
                ' entries.
                PAGE_COUNT = 4

                HAS_ONBOARD_PEDAL = False

                ' labBody spans from the left edge of butFsw08 to the right edge of butFsw10, the
                ' outermost buttons of this model's row; the tab control is later sized from it.
                labBody.Left = butFsw08.Left
                labBody.Width = butFsw10.Left + butFsw10.Width - butFsw08.Left
                butFsw01.Visible = False : butFsw01.Tag = False : labFsw01a.Visible = False
                ' butFsw02, 03, 04, 08 and 10 only get new text in every branch; their Visible and
                ' Tag are left as they are. The text is what GetFswIndex later receives in
                ' FswMenu.
                butFsw02.Text = "1"
                butFsw03.Text = "2"
                butFsw04.Text = "3"
                butFsw05.Visible = False : butFsw05.Tag = False : labFsw05a.Visible = False
                butFsw06.Visible = False : butFsw06.Tag = False : labFsw06a.Visible = False
                butFsw07.Visible = False : butFsw07.Tag = False : labFsw07a.Visible = False
                butFsw08.Text = "4"
                butFsw09.Visible = False : butFsw09.Tag = False : labFsw09a.Visible = False
                butFsw10.Text = "5"
                butFsw11.Visible = False : butFsw11.Tag = False : labFsw11a.Visible = False
                butFsw12.Visible = False : butFsw12.Tag = False : labFsw12a.Visible = False

                ' set page led (no led values capability for 4 pages)
                mnuFswPageLedBlue.Visible = False
                mnuFswPageLedCyan.Visible = False
                mnuFswPageLedMagenta.Visible = False
                mnuFswPageLedWhite.Visible = False

            Case "TB-6P" ' max.6 fsw per page (inc. onboard Pedal & Up/Down) / Pedal is #10/ Up/Down are #11/#13

                nStep = 5

                FSW_PER_PAGE = 6
                PAGE_COUNT = 4

                HAS_ONBOARD_PEDAL = True

                labBody.Left = butFsw08.Left
                labBody.Width = butFsw11.Left + butFsw11.Width - butFsw08.Left
                butFsw01.Visible = False : butFsw01.Tag = False : labFsw01a.Visible = False
                butFsw02.Text = "1"
                butFsw03.Text = "2"
                butFsw04.Text = "3"
                butFsw05.Visible = False : butFsw05.Tag = False : labFsw05a.Visible = False
                butFsw06.Visible = False : butFsw06.Tag = False : labFsw06a.Visible = False
                butFsw07.Visible = False : butFsw07.Tag = False : labFsw07a.Visible = False
                butFsw08.Text = "4"
                butFsw09.Visible = False : butFsw09.Tag = False : labFsw09a.Visible = False
                butFsw10.Text = "5"
                ' On this model the eleventh button becomes the onboard pedal. FswMenu tests its
                ' text "Pedal" to apply the pedal page-LED rules.
                butFsw11.Visible = True : butFsw11.Tag = True : labFsw11a.Visible = True : butFsw11.Text = "Pedal"
                butFsw12.Visible = False : butFsw12.Tag = False : labFsw12a.Visible = False

                ' set page led
                mnuFswPageLedBlue.Visible = True
                mnuFswPageLedCyan.Visible = True
                mnuFswPageLedMagenta.Visible = True
                mnuFswPageLedWhite.Visible = True

            Case "TB-8" ' max.8 fsw per page (no Up/Down) / no Pedal available

                nStep = 8

                FSW_PER_PAGE = 8
                PAGE_COUNT = 4

                HAS_ONBOARD_PEDAL = False

                labBody.Left = butFsw08.Left
                labBody.Width = butFsw11.Left + butFsw11.Width - butFsw08.Left
                butFsw01.Visible = False : butFsw01.Tag = False : labFsw01a.Visible = False
                butFsw02.Text = "1"
                butFsw03.Text = "2"
                butFsw04.Text = "3"
                butFsw05.Visible = True : butFsw05.Tag = True : labFsw05a.Visible = True : butFsw05.Text = "4"
                butFsw06.Visible = False : butFsw06.Tag = False : labFsw06a.Visible = False
                butFsw07.Visible = False : butFsw07.Tag = False : labFsw07a.Visible = False
                butFsw08.Text = "5"
                butFsw09.Visible = True : butFsw09.Tag = True : labFsw09a.Visible = True : butFsw09.Text = "6"
                butFsw10.Text = "7"
                butFsw11.Visible = True : butFsw11.Tag = True : labFsw11a.Visible = True : butFsw11.Text = "8"
                butFsw12.Visible = False : butFsw12.Tag = False : labFsw12a.Visible = False

                ' set page led (no led values capability for 4 pages)
                mnuFswPageLedBlue.Visible = False
                mnuFswPageLedCyan.Visible = False
                mnuFswPageLedMagenta.Visible = False
                mnuFswPageLedWhite.Visible = False

            Case "TB-11P" ' max.12 - 1 fsw per page (inc. onboard Pedal & no Up/Down) / Pedal is #12

                nStep = 10

                FSW_PER_PAGE = 11 'PAGE_COUNT = 3, so can calculate number of actual fsw on active page without +1 because of Pedal
                PAGE_COUNT = 3

                HAS_ONBOARD_PEDAL = True

                ' The three-page layouts start the body at butFsw07, one button further left than
                ' the four-page ones.
                labBody.Left = butFsw07.Left
                labBody.Width = butFsw12.Left + butFsw12.Width - butFsw07.Left
                butFsw01.Visible = True : butFsw01.Tag = True : labFsw01a.Visible = True
                butFsw02.Text = "2"
                butFsw03.Text = "3"
                butFsw04.Text = "4"
                butFsw05.Visible = True : butFsw05.Tag = True : labFsw05a.Visible = True : butFsw05.Text = "5"
                butFsw06.Visible = False : butFsw06.Tag = False : labFsw06a.Visible = False
                butFsw07.Visible = True : butFsw07.Tag = True : labFsw07a.Visible = True : butFsw07.Text = "6"
                butFsw08.Text = "7"
                butFsw09.Visible = True : butFsw09.Tag = True : labFsw09a.Visible = True : butFsw09.Text = "8"
                butFsw10.Text = "9"
                butFsw11.Visible = True : butFsw11.Tag = True : labFsw11a.Visible = True : butFsw11.Text = "10"
                ' The twelfth button carries the "Pedal" text here, so the pedal rules in FswMenu
                ' follow this button on this model.
                butFsw12.Visible = True : butFsw12.Tag = True : labFsw12a.Visible = True : butFsw12.Text = "Pedal"

                ' set page led
                mnuFswPageLedBlue.Visible = True
                mnuFswPageLedCyan.Visible = True
                mnuFswPageLedMagenta.Visible = True
                mnuFswPageLedWhite.Visible = True

            Case Else ' TB-12 / max.12 fsw per page (no Pedal and no Up/Down) / no Pedal

                nStep = 12

                FSW_PER_PAGE = 12
                PAGE_COUNT = 3

                HAS_ONBOARD_PEDAL = False

                labBody.Left = butFsw07.Left
                labBody.Width = butFsw12.Left + butFsw12.Width - butFsw07.Left
                butFsw01.Visible = True : butFsw01.Tag = True : labFsw01a.Visible = True
                butFsw02.Text = "2"
                butFsw03.Text = "3"
                butFsw04.Text = "4"
                butFsw05.Visible = True : butFsw05.Tag = True : labFsw05a.Visible = True : butFsw05.Text = "5"
                butFsw06.Visible = True : butFsw06.Tag = True : labFsw06a.Visible = True : butFsw06.Text = "6"
                butFsw07.Visible = True : butFsw07.Tag = True : labFsw07a.Visible = True : butFsw07.Text = "7"
                butFsw08.Text = "8"
                butFsw09.Visible = True : butFsw09.Tag = True : labFsw09a.Visible = True : butFsw09.Text = "9"
                butFsw10.Text = "10"
                butFsw11.Visible = True : butFsw11.Tag = True : labFsw11a.Visible = True : butFsw11.Text = "11"
                butFsw12.Visible = True : butFsw12.Tag = True : labFsw12a.Visible = True : butFsw12.Text = "12"

                ' set page led (no led values capability for 3 pages for TB-12)
                mnuFswPageLedBlue.Visible = False
                mnuFswPageLedCyan.Visible = False
                mnuFswPageLedMagenta.Visible = False
                mnuFswPageLedWhite.Visible = False

        End Select

        ' resize tabFswPage according to labBody new size
        tabFswPage.Left = labBody.Left - 8
        ' The tab control is 8 pixels wider than labBody on each side. For example, labBody.Left
        ' 100 and Width 300 give tabFswPage.Left 92 and Width 316.
        tabFswPage.Width = labBody.Width + 16

        ' remove the Bank Change square box...
        labFsw01b.Visible = False
        ' The b labels of all twelve footswitches are hidden on every model change; DisplayFsw
        ' later passes them to ShowAssignment.
        labFsw02b.Visible = False
        labFsw03b.Visible = False
        labFsw04b.Visible = False
        labFsw05b.Visible = False
        labFsw06b.Visible = False
        labFsw07b.Visible = False
        labFsw08b.Visible = False
        labFsw09b.Visible = False
        labFsw10b.Visible = False
        labFsw11b.Visible = False
        labFsw12b.Visible = False

        ' show/hide tabFswPage as appropriate for page_count
        If PAGE_COUNT = 4 Then
            ' Insert and Remove are guarded by TabCount, so calling InitModel twice with the same
            ' page count neither duplicates TabPage4 nor tries to remove it again.
            If tabFswPage.TabCount = 3 Then tabFswPage.TabPages.Insert(3, TabPage4)
        Else
            If tabFswPage.TabCount = 4 Then tabFswPage.TabPages.Remove(TabPage4)
        End If

        ' show or hide Page4 menu items as appropriate to page_count
        mnuFswPage4.Visible = PAGE_COUNT = 4
        ' Each line assigns the result of the comparison PAGE_COUNT = 4; only the first = is an
        ' assignment.
        mnuFswAlsoPage4.Visible = PAGE_COUNT = 4
        mnuFswOrHoldPage4.Visible = PAGE_COUNT = 4
        mnuFswAndHoldPage4.Visible = PAGE_COUNT = 4

        ' set lstPcGotoPage based on page_count
        lstPcGotoPage.Items.Clear()
        ' Index 0 is "(no change)" and "Page n" lands at index n, so the selected index equals the
        ' page number; a 3-page model gets indexes 0 to 3.
        lstPcGotoPage.Items.Add("(no change)")
        For iPage As Integer = 1 To PAGE_COUNT
            lstPcGotoPage.Items.Add("Page " & iPage.ToString)
        Next
        lstPcGotoPage.SelectedIndex = 0

        ' set lstPedalXY based on model
        lstPedalXY.Items.Clear()
        lstPedalXY.Items.Add("None")
        ' Pedal 1 and Pedal 2 sit at indexes 1 and 2 without an onboard pedal and at 2 and 3 with
        ' one, so any reader of SelectedIndex depends on HAS_ONBOARD_PEDAL.
        If HAS_ONBOARD_PEDAL Then lstPedalXY.Items.Add("Onboard Pedal")
        lstPedalXY.Items.Add("Pedal 1")
        lstPedalXY.Items.Add("Pedal 2")
        lstPedalXY.SelectedIndex = 0

        bSetData = True
    End Sub

    ''' <summary>
    ''' Redraws the selected page from Data for tabFswPage.SelectedIndex: the page labels, each
    ''' tagged button's assignment, the page name and the page bank selection.
    ''' </summary>
    Private Sub DisplayFsw()
        ' The caller's bSetData is saved and restored at the end instead of being forced True. A
        ' caller that has already cleared it keeps it cleared after this returns.
        Dim bSaveSetData As Boolean = bSetData

        ' get page name
        Dim strName As String = RTrim(GetName(END_FSW, MAX_PAGE_NAME, tabFswPage.SelectedIndex))

        ' The name is read while bSetData still holds the caller's value. RTrim drops trailing
        ' spaces before the name goes into txtPageName.
        bSetData = False

        ' update labels
        labPageName.Text = "Page " & (tabFswPage.SelectedIndex + 1).ToString & " Name:"
        ' SelectedIndex is zero-based and the labels are one-based, so the third tab reads "Page 3
        ' Bank:".
        labPageBank.Text = "Page " & (tabFswPage.SelectedIndex + 1).ToString & " Bank:"

        ' hide labFsw...
        labFswAlso.Visible = False
        labOrHold.Visible = False
        labAndHold.Visible = False
        ' The warning label shows on every page except the first.
        labPageWarning.Visible = tabFswPage.SelectedIndex > 0

        ' show the current page assignments
        If CBool(butFsw01.Tag) Then ShowAssignment(butFsw01, labFsw01a, labFsw01b)
        ' Tag, set by InitModel, decides which buttons are drawn; a False Tag skips the button and
        ' leaves its labels as they were.
        If CBool(butFsw02.Tag) Then ShowAssignment(butFsw02, labFsw02a, labFsw02b)
        If CBool(butFsw03.Tag) Then ShowAssignment(butFsw03, labFsw03a, labFsw03b)
        If CBool(butFsw04.Tag) Then ShowAssignment(butFsw04, labFsw04a, labFsw04b)
        If CBool(butFsw05.Tag) Then ShowAssignment(butFsw05, labFsw05a, labFsw05b)
        If CBool(butFsw06.Tag) Then ShowAssignment(butFsw06, labFsw06a, labFsw06b)
        If CBool(butFsw07.Tag) Then ShowAssignment(butFsw07, labFsw07a, labFsw07b)
        If CBool(butFsw08.Tag) Then ShowAssignment(butFsw08, labFsw08a, labFsw08b)
        If CBool(butFsw09.Tag) Then ShowAssignment(butFsw09, labFsw09a, labFsw09b)
        If CBool(butFsw10.Tag) Then ShowAssignment(butFsw10, labFsw10a, labFsw10b)
        If CBool(butFsw11.Tag) Then ShowAssignment(butFsw11, labFsw11a, labFsw11b)
        If CBool(butFsw12.Tag) Then ShowAssignment(butFsw12, labFsw12a, labFsw12b)

        ' update fsw page name
        txtPageName.Text = strName

        ' set pagebank based on Data
        If lstPageBank.Items.Count > 0 Then
            ' Bit (page + 4) of PAGEBANK_SELECT tells whether the page has a bank: page index 0
            ' tests &H10 and index 3 tests &H80. The shift binds before And, and the comparison
            ' applies to the parenthesised result.
            If (Data(PAGEBANK_SELECT) >> (tabFswPage.SelectedIndex + 4) And &H1) = 1 Then
                ' Each page's bank is a nibble. Pages 0 and 1 use the low and high nibble of
                ' Data(PAGEBANK), pages 2 and 3 those of Data(PAGEBANK + 1). The nibble plus 1 is
                ' the list index, leaving index 0 for the no-bank case; page index 1 with
                ' Data(PAGEBANK) = &H52 gives 5 + 1 = 6.
                lstPageBank.SelectedIndex = (Data(PAGEBANK + IIf(tabFswPage.SelectedIndex >= 2, 1, 0)) >> IIf(tabFswPage.SelectedIndex Mod 2 = 1, 4, 0) And &HF) + 1
            Else
                lstPageBank.SelectedIndex = 0
            End If
        End If

        bSetData = bSaveSetData
    End Sub

    ''' <summary>
    ''' Both labels of a footswitch open the same menu as its button. FswMenu needs the button, not
    ''' the clicked label, because it works from the button's text.
    ''' </summary>
    Private Sub labFsw01_Click(sender As Object, e As EventArgs) Handles labFsw01a.Click, labFsw01b.Click
        ' pass the corresponding button
        FswMenu(butFsw01)
    End Sub

    Private Sub labFsw02_Click(sender As Object, e As EventArgs) Handles labFsw02a.Click, labFsw02b.Click
        ' pass the corresponding button
        FswMenu(butFsw02)
    End Sub

    Private Sub labFsw03_Click(sender As Object, e As EventArgs) Handles labFsw03a.Click, labFsw03b.Click
        ' pass the corresponding button
        FswMenu(butFsw03)
    End Sub

    Private Sub labFsw04_Click(sender As Object, e As EventArgs) Handles labFsw04a.Click, labFsw04b.Click
        ' pass the corresponding button
        FswMenu(butFsw04)
    End Sub

    Private Sub labFsw05_Click(sender As Object, e As EventArgs) Handles labFsw05a.Click, labFsw05b.Click
        ' pass the corresponding button
        FswMenu(butFsw05)
    End Sub

    Private Sub labFsw06_Click(sender As Object, e As EventArgs) Handles labFsw06a.Click, labFsw06b.Click
        ' pass the corresponding button
        FswMenu(butFsw06)
    End Sub

    Private Sub labFsw07_Click(sender As Object, e As EventArgs) Handles labFsw07a.Click, labFsw07b.Click
        ' pass the corresponding button
        FswMenu(butFsw07)
    End Sub

    Private Sub labFsw08_Click(sender As Object, e As EventArgs) Handles labFsw08a.Click, labFsw08b.Click
        ' pass the corresponding button
        FswMenu(butFsw08)
    End Sub

    Private Sub labFsw09_Click(sender As Object, e As EventArgs) Handles labFsw09a.Click, labFsw09b.Click
        ' pass the corresponding button
        FswMenu(butFsw09)
    End Sub

    Private Sub labFsw10_Click(sender As Object, e As EventArgs) Handles labFsw10a.Click, labFsw10b.Click
        ' pass the corresponding button
        FswMenu(butFsw10)
    End Sub

    Private Sub labFsw11_Click(sender As Object, e As EventArgs) Handles labFsw11a.Click, labFsw11b.Click
        ' pass the corresponding button
        FswMenu(butFsw11)
    End Sub

    Private Sub labFsw12_Click(sender As Object, e As EventArgs) Handles labFsw12a.Click, labFsw12b.Click
        ' pass the corresponding button
        FswMenu(butFsw12)
    End Sub

    Private Sub butFsw_Click(sender As Object, e As EventArgs) Handles butFsw01.Click, butFsw02.Click, butFsw03.Click, butFsw04.Click, butFsw05.Click, butFsw06.Click, butFsw07.Click, butFsw08.Click, butFsw09.Click, butFsw10.Click, butFsw11.Click, butFsw12.Click
        ' Opens the menu for whichever of the twelve buttons was clicked; sender is converted to
        ' Button on the call.
        FswMenu(sender)
    End Sub

    ''' <summary>
    ''' Control.MousePosition is in screen coordinates, so it is converted to the button's client
    ''' space. The menu opens only if the mouse is released over the button itself; sender is used
    ''' late-bound here.
    ''' </summary>
    Private Sub butFsw_MouseUp(sender As Object, e As MouseEventArgs) Handles butFsw01.MouseUp, butFsw02.MouseUp, butFsw03.MouseUp, butFsw04.MouseUp, butFsw05.MouseUp, butFsw06.MouseUp, butFsw07.MouseUp, butFsw08.MouseUp, butFsw09.MouseUp, butFsw10.MouseUp, butFsw11.MouseUp, butFsw12.MouseUp
        ' if mouse button is up then open fsw menu

        If (sender.ClientRectangle.Contains(sender.PointToClient(Control.MousePosition))) Then FswMenu(sender)
    End Sub

    ''' <summary>
    ''' Builds and shows the context menu for one footswitch. Data at dFswIndex1 + EditFsw holds the
    ''' first action and Data at dFswIndex2 + EditFsw the second, each a 6-bit code (0 to 63) in the
    ''' low bits with two flag bits on top. The menu is first fully enabled, then entries are
    ''' disabled and checked from those bytes and from the selected page's LED byte.
    ''' </summary>
    Private Sub FswMenu(but As Button)
        bSetData = False

        ' set editfsw to the fsw selected
        EditFsw = GetFswIndex(but.Text)

        ' get operator for selected fsw
        Dim n1 As Integer = Data(dFswIndex1 + EditFsw) And &H3F
        Dim f1 As Integer = Data(dFswIndex1 + EditFsw) And &HC0

        ' get menu for selected fsw
        Dim n2 As Integer = Data(dFswIndex2 + EditFsw) And &H3F
        Dim f2 As Integer = Data(dFswIndex2 + EditFsw) And &HC0

        ' Becomes True only in the Patch branch below, which runs only when bit 0 of
        ' Data(cMfcFlags) is set. When True it keeps the current page's Also and And-hold entries
        ' enabled.
        Dim bHisPaging As Boolean = False

        ' make all menus enabled, then disable as appropriate
        EnableAllFswMenus()

        ' check which footswitches are not available for first selection
        If butFsw01.Visible Then LimitFsw(butFsw01.Text)
        If butFsw02.Visible Then LimitFsw(butFsw02.Text)
        If butFsw03.Visible Then LimitFsw(butFsw03.Text)
        If butFsw04.Visible Then LimitFsw(butFsw04.Text)
        If butFsw05.Visible Then LimitFsw(butFsw05.Text)
        If butFsw06.Visible Then LimitFsw(butFsw06.Text)
        If butFsw07.Visible Then LimitFsw(butFsw07.Text)
        If butFsw08.Visible Then LimitFsw(butFsw08.Text)
        If butFsw09.Visible Then LimitFsw(butFsw09.Text)
        If butFsw10.Visible Then LimitFsw(butFsw10.Text)
        If butFsw11.Visible Then LimitFsw(butFsw11.Text)
        If butFsw12.Visible Then LimitFsw(butFsw12.Text)

        ' The per-action restrictions apply only when bit 0 of Data(cMfcFlags) is set; otherwise
        ' this block leaves the entries as the earlier steps set them.
        If (Data(cMfcFlags) And &H1) <> 0 Then

            Select Case GetFswActionType(n1)
                Case FswActionType.None
                    mnuFsw2ndPatch.Enabled = False
                    mnuFswAlsoGoto.Enabled = False
                    mnuFswOrHold.Enabled = False
                    mnuFswAndHold.Enabled = False
                Case FswActionType.Patch ' can use menu 2 here
                    bHisPaging = True
                    ' Codes 1 to 10 are patches 0 to 9 in CheckAction1, so only those can take a
                    ' second patch.
                    If n1 > 10 Then 'filter out patch backtrack, up and down
                        mnuFsw2ndPatch.Enabled = False
                    Else
                        ' Flag &H40 in the second byte locks all four second-menu groups for a
                        ' plain patch.
                        If (f2 And &H40) <> 0 Then
                            mnuFsw2ndPatch.Enabled = False
                            mnuFswAlsoGoto.Enabled = False
                            mnuFswOrHold.Enabled = False
                            mnuFswAndHold.Enabled = False
                        End If
                    End If
                Case FswActionType.Effect
                    mnuFsw2ndPatch.Enabled = False
                    mnuFswAlsoGoto.Enabled = False
                    mnuFswOrHold.Enabled = False
                    mnuFswAndHold.Enabled = False
                Case FswActionType.Control ' can use menu 2 here
                    mnuFsw2ndPatch.Enabled = False
                    ' Codes 53 to 60 are CheckAction1's page actions (select, up, down, pages 1 to
                    ' 4, previous). From 53 upward the Also entry is off, and for 53 to 60 the
                    ' And-hold entry is off too; code 61 keeps And-hold but loses Also.
                    If n1 >= 53 Then
                        mnuFswAlsoGoto.Enabled = False
                        If n1 <= 60 Then
                            mnuFswAndHold.Enabled = False
                        End If
                    End If
                Case FswActionType.UpDown
                    mnuFsw2ndPatch.Enabled = False
                    mnuFswAlsoGoto.Enabled = False
                    mnuFswOrHold.Enabled = False
                    mnuFswAndHold.Enabled = False
                Case FswActionType.Midi ' can use menu 2 here
                    mnuFsw2ndPatch.Enabled = False
                    mnuFswAlsoGoto.Enabled = False
                    mnuFswOrHold.Enabled = False
                    mnuFswAndHold.Enabled = False
            End Select
        End If

        ' Entries that would jump to the page already shown are disabled. The Also and And-hold
        ' variants stay available when bHisPaging is set.
        Select Case tabFswPage.SelectedIndex
            Case 0
                mnuFswPage1.Enabled = False
                If Not bHisPaging Then mnuFswAlsoPage1.Enabled = False
                mnuFswOrHoldPage1.Enabled = False
                If Not bHisPaging Then mnuFswAndHoldPage1.Enabled = False
            Case 1
                mnuFswPage2.Enabled = False
                If Not bHisPaging Then mnuFswAlsoPage2.Enabled = False
                mnuFswOrHoldPage2.Enabled = False
                If Not bHisPaging Then mnuFswAndHoldPage2.Enabled = False
            Case 2
                mnuFswPage3.Enabled = False
                If Not bHisPaging Then mnuFswAlsoPage3.Enabled = False
                mnuFswOrHoldPage3.Enabled = False
                If Not bHisPaging Then mnuFswAndHoldPage3.Enabled = False
            Case 3
                mnuFswPage4.Enabled = False
                If Not bHisPaging Then mnuFswAlsoPage4.Enabled = False
                mnuFswOrHoldPage4.Enabled = False
                If Not bHisPaging Then mnuFswAndHoldPage4.Enabled = False
        End Select

        ' page led for Pedal
        If but.Text = "Pedal" Then

            ' page led if Pedal doesn't have a page change set as a tap (page led display on tap is handled at download)
            If (Data(dPageLeds + tabFswPage.SelectedIndex) And &H7) = 0 Or (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4 <> &HF) Then mnuFswPageLedFlashing.Enabled = False

        Else
            'page led if tap is not ...
            If ((n1 >= 1 And n1 <= 10) _
            Or (GetFswActionType(n1) = FswActionType.Effect And n1 <> 27) _
            Or (n1 >= 32 And n1 <= 47 Or n1 = 50) _
            Or (GetFswActionType(n1) = FswActionType.Midi)) Then
                ' The whole page-LED menu is off when the first action is a patch 0 to 9 (codes 1
                ' to 10), an effect other than 27, a bank A to P (32 to 47), bank toggle (50), or
                ' MIDI. And binds tighter than Or, so 32 to 47 and 50 form one group.
                mnuFswPageLed.Enabled = False
            Else
                'page led if a tap is a page change
                If (Data(dPageLeds + tabFswPage.SelectedIndex) And &H7) = 0 Or (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4 <> EditFsw Mod FSW_PER_PAGE) Then mnuFswPageLedFlashing.Enabled = False
            End If
            ' For every button except the pedal, the Blue, Cyan, Magenta and White entries are
            ' disabled whatever the first action is. On the models where InitModel hid them they
            ' are not shown at all.
            mnuFswPageLedBlue.Enabled = False
            mnuFswPageLedCyan.Enabled = False
            mnuFswPageLedMagenta.Enabled = False
            mnuFswPageLedWhite.Enabled = False
        End If

        ' set menu2 options to default first...
        If f2 = &H40 Then
            ' The label joins BankLetter of n2's low nibble with n1 - 1, the patch digit from
            ' CheckAction1's mapping; n1 = 4 gives digit 3. In this case no first-menu entry is
            ' checked.
            mnuFswPatchBank.Text = "Select (" & BankLetter(n2 And &HF) & (n1 - 1).ToString & ")  ..."
            mnuFswPatchBank.Checked = True
        Else
            mnuFswPatchBank.Text = "Select ..."

            ' f2 = &H80 marks a second patch: n1 checks the first action and n2 (1 to 10) picks
            ' the second-patch entry.
            If f2 = &H80 Then ' checked menu2 Patch
                CheckAction1(n1, f1)
                CheckMenu2Patch(n2)
            Else
                ' Code 0 means no action, and CheckAction1 has no case for it, so None is checked
                ' directly.
                If n1 = 0 Then
                    mnuFswNone.Checked = True
                Else
                    CheckAction1(n1, f1)
                    ' The top two bits of the first byte choose how n2 is read: &HC0 as Also, &H40
                    ' as Or-hold, &H80 as And-hold. &H00 leaves the second menu unchecked.
                    If f1 = &HC0 Then
                        CheckMenu2Also(n2)
                    ElseIf f1 = &H40 Then
                        CheckMenu2Or(n2)
                    ElseIf f1 = &H80 Then
                        CheckMenu2And(n2)
                    End If
                End If
            End If
        End If

        ' set page led menu
        If mnuFswPageLed.Enabled Then
            ' Bits 0 to 2 of the page LED byte are a colour code for CheckPageLed (0 is none), bit
            ' 3 is the flashing flag, and bits 4 to 7 are the footswitch slot that owns the LED,
            ' with &HF standing for the pedal. For example, &HA3 is slot 10, code 3 (Yellow), not
            ' flashing.
            If (Data(dPageLeds + tabFswPage.SelectedIndex) And &H7) = 0 Then
                mnuFswPageLedNone.Checked = True
            Else
                ' The pedal owns the LED only when the high nibble is &HF. Earlier, the same test
                ' disables Flashing for the pedal when it fails or when there is no colour.
                If but.Text = "Pedal" And (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = &HF Then
                    CheckPageLed(Data(dPageLeds + tabFswPage.SelectedIndex) And &H7)
                    mnuFswPageLedFlashing.Checked = (Data(dPageLeds + tabFswPage.SelectedIndex) And &H8) = &H8
                Else
                    ' For other buttons the slot is EditFsw Mod FSW_PER_PAGE; EditFsw 14 with 11
                    ' per page gives slot 3. If another slot owns the LED nothing is checked here,
                    ' and Flashing was already disabled above.
                    If (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = EditFsw Mod FSW_PER_PAGE Then
                        CheckPageLed(Data(dPageLeds + tabFswPage.SelectedIndex) And &H7)
                        mnuFswPageLedFlashing.Checked = (Data(dPageLeds + tabFswPage.SelectedIndex) And &H8) = &H8
                    End If
                End If
            End If
        End If

        ' bSetData goes back to True before Show, so changes made in the open menu happen with it
        ' set.
        bSetData = True

        ' display the ContextMenuStrip below the button
        mnuFsw.Show(but, New Point(but.Width - 8, 8))
    End Sub

    ''' <summary>
    ''' Only sets Checked on one entry and clears none. 0 checks nothing, and callers mask with
    ''' &amp;H7, so values above 7 never arrive.
    ''' </summary>
    Private Sub CheckPageLed(rgb As Byte)
        Select Case rgb
            Case 1 : mnuFswPageLedRed.Checked = True
            Case 2 : mnuFswPageLedGreen.Checked = True
            Case 3 : mnuFswPageLedYellow.Checked = True
            Case 4 : mnuFswPageLedBlue.Checked = True
            Case 5 : mnuFswPageLedMagenta.Checked = True
            Case 6 : mnuFswPageLedCyan.Checked = True
            Case 7 : mnuFswPageLedWhite.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Checks the first-menu entry for a 6-bit action code. Codes with no case (0, 14, 15, 25, 52
    ''' and so on) check nothing, and the order of cases does not matter since each value appears
    ''' once.
    ''' </summary>
    Private Sub CheckAction1(fsw As Integer, flags As Integer)
        '
        ' checks appropriate menu1 as set in Data
        '

        Select Case fsw
            Case 1 : mnuFswPatch0.Checked = True
            Case 2 : mnuFswPatch1.Checked = True
            Case 3 : mnuFswPatch2.Checked = True
            Case 4 : mnuFswPatch3.Checked = True
            Case 5 : mnuFswPatch4.Checked = True
            Case 6 : mnuFswPatch5.Checked = True
            Case 7 : mnuFswPatch6.Checked = True
            Case 8 : mnuFswPatch7.Checked = True
            Case 9 : mnuFswPatch8.Checked = True
            Case 10 : mnuFswPatch9.Checked = True
            Case 11 : mnuFswPatchBacktrack.Checked = True
            Case 12 : mnuFswPatchUp.Checked = True
            Case 13 : mnuFswPatchDown.Checked = True
            Case 16 : mnuFswEffect1.Checked = True
            Case 17 : mnuFswEffect2.Checked = True
            Case 18 : mnuFswEffect3.Checked = True
            Case 19 : mnuFswEffect4.Checked = True
            Case 20 : mnuFswEffect5.Checked = True
            Case 21 : mnuFswEffect6.Checked = True
            Case 22 : mnuFswEffect7.Checked = True
            Case 23 : mnuFswEffect8.Checked = True
            Case 24 : mnuFswEffect9.Checked = True
            Case 26 : mnuFswEffectTap.Checked = True
            Case 28 : mnuFswEffectRelay1.Checked = True
            Case 29 : mnuFswEffectRelay2.Checked = True
            Case 30 : mnuFswEffectRelay3.Checked = True
            Case 31 : mnuFswEffectRelay4.Checked = True
            Case 27 : mnuFswEffectRelays.Checked = True
            Case 32 : mnuFswBankA.Checked = True
            Case 33 : mnuFswBankB.Checked = True
            Case 34 : mnuFswBankC.Checked = True
            Case 35 : mnuFswBankD.Checked = True
            Case 36 : mnuFswBankE.Checked = True
            Case 37 : mnuFswBankF.Checked = True
            Case 38 : mnuFswBankG.Checked = True
            Case 39 : mnuFswBankH.Checked = True
            Case 40 : mnuFswBankI.Checked = True
            Case 41 : mnuFswBankJ.Checked = True
            Case 42 : mnuFswBankK.Checked = True
            Case 43 : mnuFswBankL.Checked = True
            Case 44 : mnuFswBankM.Checked = True
            Case 45 : mnuFswBankN.Checked = True
            Case 46 : mnuFswBankO.Checked = True
            Case 47 : mnuFswBankP.Checked = True
            Case 48 : mnuFswBankUp.Checked = True
            Case 49 : mnuFswBankDown.Checked = True
            Case 50 : mnuFswBankToggle.Checked = True
            Case 51 : mnuFswBankNow.Checked = True
            Case 56 : mnuFswPage1.Checked = True
            Case 57 : mnuFswPage2.Checked = True
            Case 58 : mnuFswPage3.Checked = True
            Case 59 : mnuFswPage4.Checked = True
            Case 60 : mnuFswPagePrev.Checked = True
            Case 54 : mnuFswPageUp.Checked = True
            Case 55 : mnuFswPageDown.Checked = True
            Case 53 : mnuFswPageSelect.Checked = True
            ' For codes 61 and 62 the flag bits pick the variant: flags &H00 shift to 0 (first
            ' entry) and &H40 to 1 (second). &H80 and &HC0 give 2 and 3 and check neither.
            Case 61 : If flags >> 6 = 0 Then mnuFswFxDown1.Checked = True Else If flags >> 6 = 1 Then mnuFswFxDown2.Checked = True
            Case 62 : If flags >> 6 = 0 Then mnuFswFxUp1.Checked = True Else If flags >> 6 = 1 Then mnuFswFxUp2.Checked = True
            Case 63 : mnuFswSendMIDI.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Second-patch code 1 to 10 checks patch 0 to 9, one below the code as in CheckAction1; any
    ''' other value checks nothing.
    ''' </summary>
    Private Sub CheckMenu2Patch(fsw As Integer)

        Select Case fsw
            Case 1 : mnuFsw2ndPatch0.Checked = True
            Case 2 : mnuFsw2ndPatch1.Checked = True
            Case 3 : mnuFsw2ndPatch2.Checked = True
            Case 4 : mnuFsw2ndPatch3.Checked = True
            Case 5 : mnuFsw2ndPatch4.Checked = True
            Case 6 : mnuFsw2ndPatch5.Checked = True
            Case 7 : mnuFsw2ndPatch6.Checked = True
            Case 8 : mnuFsw2ndPatch7.Checked = True
            Case 9 : mnuFsw2ndPatch8.Checked = True
            Case 10 : mnuFsw2ndPatch9.Checked = True
        End Select
    End Sub

End Class
