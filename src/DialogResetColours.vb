''' <summary>
''' Confirmation dialog that restores FormMain's default back colours. OK sets the form, the menu
''' strip and each listed group box back to its default. It writes the same colour to the control
''' and to the matching c-prefixed field on FormMain, then closes with DialogResult.OK. Cancel
''' closes with DialogResult.Cancel and leaves every colour as it was.
''' </summary>
Public Class DialogResetColours

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' The result is set first, but the handler still runs to its end before the dialog closes,
        ' so every reset below is applied.
        DialogResult = DialogResult.OK

        FormMain.BackColor = SystemColors.Control
        ' Each pair below keeps a control's BackColor and its c-prefixed FormMain field equal;
        ' changing one without the other would leave them out of step.
        FormMain.cMe = SystemColors.Control

        ' Of the back colours set here, only the menu strip (ActiveCaption) and the display box (orange)
        ' are not Control.
        FormMain.MenuStripMain.BackColor = SystemColors.ActiveCaption
        FormMain.cMenuStripMain = SystemColors.ActiveCaption

        FormMain.GroupBoxControls.BackColor = SystemColors.Control
        FormMain.cGroupBoxControls = SystemColors.Control

        FormMain.GroupBoxPowerResetRead.BackColor = SystemColors.Control
        FormMain.cGroupBoxPowerResetRead = SystemColors.Control

        FormMain.GroupBoxBandPlan.BackColor = SystemColors.Control
        FormMain.cGroupBoxBandPlan = SystemColors.Control

        FormMain.GroupBoxPriorityMode.BackColor = SystemColors.Control
        FormMain.cGroupBoxPriorityMode = SystemColors.Control

        FormMain.GroupBoxSearchCloseCall.BackColor = SystemColors.Control
        FormMain.cGroupBoxSearchCloseCall = SystemColors.Control

        FormMain.GroupBoxGlobalLockouts.BackColor = SystemColors.Control
        FormMain.cGroupBoxGlobalLockouts = SystemColors.Control

        FormMain.GroupBoxWeather.BackColor = SystemColors.Control
        FormMain.cGroupBoxWeather = SystemColors.Control

        FormMain.GroupBoxCloseCall.BackColor = SystemColors.Control
        FormMain.cGroupBoxCloseCall = SystemColors.Control

        FormMain.GroupBoxCCMode.BackColor = SystemColors.Control
        FormMain.cGroupBoxCCMode = SystemColors.Control

        FormMain.GroupBoxCCBands.BackColor = SystemColors.Control
        FormMain.cGroupBoxCCBands = SystemColors.Control

        FormMain.GroupBoxCCAlert.BackColor = SystemColors.Control
        FormMain.cGroupBoxCCAlert = SystemColors.Control

        FormMain.GroupBoxCCLockout.BackColor = SystemColors.Control
        FormMain.cGroupBoxCCLockout = SystemColors.Control

        FormMain.GroupBoxScannerVirtual.BackColor = SystemColors.Control
        ' The field paired with GroupBoxScannerVirtual is cGroupBoxScanner, without Virtual, so a
        ' search by control name will not find it.
        FormMain.cGroupBoxScanner = SystemColors.Control

        ' The display box goes back to its orange default, as at a first start.
        FormMain.GroupBoxDisplay.BackColor = Color.Orange
        FormMain.cGroupBoxDisplay = Color.Orange

        ' The remaining boxes return to SystemColors.Control, which follows the Windows colour
        ' scheme rather than being a fixed colour.
        FormMain.GroupBoxBearcat.BackColor = SystemColors.Control
        FormMain.cGroupBoxBearcat = SystemColors.Control

        FormMain.GroupBoxScanButtons.BackColor = SystemColors.Control
        FormMain.cGroupBoxScanButtons = SystemColors.Control

        FormMain.GroupBoxScanControls.BackColor = SystemColors.Control
        FormMain.cGroupBoxScanControls = SystemColors.Control

        FormMain.GroupBoxScanBanks.BackColor = SystemColors.Control
        FormMain.cGroupBoxScanBanks = SystemColors.Control

        FormMain.GroupBoxSearchBanks.BackColor = SystemColors.Control
        FormMain.cGroupBoxSearchBanks = SystemColors.Control

        FormMain.GroupBoxServiceBanks.BackColor = SystemColors.Control
        FormMain.cGroupBoxServiceBanks = SystemColors.Control

        FormMain.GroupBoxComPort.BackColor = SystemColors.Control
        FormMain.cGroupBoxComPort = SystemColors.Control

        FormMain.GroupBoxClock.BackColor = SystemColors.Control
        FormMain.cGroupBoxClock = SystemColors.Control

        FormMain.GroupBoxBandStepMode.BackColor = SystemColors.Control
        FormMain.cGroupBoxBandStepMode = SystemColors.Control

        FormMain.GroupBoxNotepad.BackColor = SystemColors.Control
        FormMain.cGroupBoxNotepad = SystemColors.Control

        FormMain.GroupBoxRecord.BackColor = SystemColors.Control
        FormMain.cGroupBoxRecord = SystemColors.Control

        ' Closes only after every box is reset; a group box added to FormMain needs its own pair
        ' above this line to be reset too.
        Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        ' Cancel writes nothing to FormMain, so the current colours remain.
        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    Private Sub DialogResetColours_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Raises Cancel_Button to the top of the z-order so no overlapping control hides it.
        Cancel_Button.BringToFront()

    End Sub

End Class
