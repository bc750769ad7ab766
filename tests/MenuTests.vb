''' <summary>Menus and dialogs: the colour scheme.</summary>
Public Class MenuTests

    ''' <summary>
    ''' Right-clicks, with the colour dialog preset to red and answered OK, must colour four boxes;
    ''' a Cancel must leave the band plan box alone; the settings file must then restore both the
    ''' red and, after a reset, the defaults.
    ''' </summary>
    <Fact>
    Public Sub ColourChangesAndTheirResetSurviveTheSettingsFile()
        Program.Running()
        Dim boxes As String() = {"GroupBoxCloseCall", "GroupBoxCCMode", "GroupBoxCCAlert", "GroupBoxComPort"}
        Ui.Run(Sub()
                   Main.ColorDialog1.Color = Color.Red
                   For Each box As String In boxes
                       ' The handler is called directly, with Main as sender and a right-button
                       ' click.
                       Program.Invoke(box & "_Mouse_Click", Main, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   Next
                   Dim plan As Integer = Main.GroupBoxBandPlan.BackColor.ToArgb()
                   Ui.Answer = "Cancel"
                   Program.Invoke("GroupBoxBandPlan_Mouse_Click", Main, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   Ui.Answer = "OK"
                   Assert.Equal(plan, Main.GroupBoxBandPlan.BackColor.ToArgb())
                   Program.Invoke("Ini_Data_Write")
                   For Each box As String In boxes
                       ' Set back to the plain control colour so only Ini_Data_Read can make them
                       ' red again.
                       Back(box).BackColor = SystemColors.Control
                   Next
                   Program.Invoke("Ini_Data_Read")
                   For Each box As String In boxes
                       Assert.Equal(Color.Red.ToArgb(), Back(box).BackColor.ToArgb())
                   Next
                   Main.ResetColourSchemeToolStripMenuItem.PerformClick()
                   My.MyProject.Forms.DialogResetColours.OK_Button.PerformClick()
                   Assert.Equal(Color.Orange.ToArgb(), Main.GroupBoxDisplay.BackColor.ToArgb())
                   Program.Invoke("Ini_Data_Write")
                   ' Red after the write, so the read must overwrite it with the saved default.
                   Main.GroupBoxCCMode.BackColor = Color.Red
                   Program.Invoke("Ini_Data_Read")
                   Assert.Equal(SystemColors.Control.ToArgb(), Main.GroupBoxCCMode.BackColor.ToArgb())
                   Assert.Equal(SystemColors.ActiveCaption.ToArgb(), Main.MenuStripMain.BackColor.ToArgb())
               End Sub)
    End Sub

    Private Function Back(ByVal name As String) As Control
        ' Searches nested controls too; (0) throws if no control has the name.
        Return Main.Controls.Find(name, True)(0)
    End Function

End Class
