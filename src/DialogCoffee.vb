''' <summary>
''' Dialog asking for an optional donation; it can also hide the main form's Coffee menu item.
''' </summary>
Public Class DialogCoffee

    ''' <summary>
    ''' True from Load until FormClosing, so other code can tell whether the dialog is on screen.
    ''' </summary>
    Public dialogcoffeeopen As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Wired to the OK button despite its name; OK keeps the main form's Donate menu item shown.
    ''' </summary>
    Private Sub DialogDoNotShowAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FormMain.DonateToolStripMenuItem.Visible = True
        Me.Close()
    End Sub

    Private Sub DialogCoffee_CancelButton(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Disposed
    End Sub

    Private Sub DialogCoffee_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        dialogcoffeeopen = False
    End Sub

    Private Sub DialogCoffee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dialogcoffeeopen = True
        Me.TextBoxCoffee.Text = "This program has taken considerable time and effort to write and is supplied free of charge." & vbNewLine & " " & vbNewLine & "If you like it and would like to say thank you by buying me a (virtual) coffee then it would be very much appreciated.  Just click the [Coffee Now] button below." & vbNewLine & " " & vbNewLine & "If you have already bought me a coffee or don't want this menu item again the please click [Do Not Show Again] button below."
    End Sub

    Private Sub ButtonCoffee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCoffee.Click
        ' Opens the page in the default browser through the shell, then closes the dialog.
        System.Diagnostics.Process.Start("http://www.scanner-author.example/scan125/coffee")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the Donate item at once but leaves the dialog open; pressing OK afterwards shows it
    ''' again.
    ''' </summary>
    Private Sub ButtonDoNotShowAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDND.Click
        FormMain.DonateToolStripMenuItem.Visible = False
    End Sub
End Class
