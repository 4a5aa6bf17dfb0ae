''' <summary>
''' Acts as the start-up menu that sends the user to one of several module screens and shuts them
''' all down on exit. Main runs the default Form1 instance, whose Load handler centres the window,
''' hides the wait label and calls Initialize_Settings before any module can be opened. Each module
''' button re-enables its target form if needed, shows it, then hides this menu.
''' </summary>
Public Class Form1

#Region " Windows Form Designer generated code "

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Position Form
            With Me
                ' Centres the form in the working area; for example, an 800-wide area and a
                ' 300-wide form give Left = 250.
                .Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
                .Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
            End With
            'Hide the Label
            lblWait.Visible = False
            'Initialize General Settings such as Data Source File and User Profile
            Initialize_Settings()
            cmdExit.Focus()

        Catch ex As Exception
            ' A failure in positioning or Initialize_Settings is only shown to the user, and the
            ' form still opens.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

#End Region

    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    Private Sub cmdOutBound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutBound.Click
        If frmMainOutBound.Enabled = False Then frmMainOutBound.Enabled = True
        lblWait.Visible = True
        ' Update repaints the label at once, so it is visible while Show below runs, before it is
        ' hidden again.
        lblWait.Update()
        frmMainOutBound.Show()
        lblWait.Visible = False
        ' Hiding instead of closing keeps this form open, since closing the form passed to
        ' Application.Run ends the application.
        Me.Hide()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' ExitDecision is set first, so it is already true while the module forms close.
        ExitDecision = True
        CloseAllOutBoundForms()
        CloseAllInBoundForms()
        CloseAllFormsPallet()
        CloseAllStorescanForms()
        Me.Close()
    End Sub

    Private Sub cmdInBound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInBound.Click
        If frmMainInBound.Enabled = False Then frmMainInBound.Enabled = True
        lblWait.Visible = True
        lblWait.Update()
        frmMainInBound.Show()
        frmMainInBound.cmdExit.Focus()
        lblWait.Visible = False
        Me.Hide()
    End Sub

    Private Sub cmdPallet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPallet.Click
        If frmMainPallet.Enabled = False Then frmMainPallet.Enabled = True
        lblWait.Visible = True
        lblWait.Update()
        frmMainPallet.Show()
        frmMainPallet.cmdExit.Focus()
        lblWait.Visible = False
        Me.Hide()
    End Sub

    Private Sub cmdStorescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStorescan.Click
        If frmMainStoreScan.Enabled = False Then frmMainStoreScan.Enabled = True
        lblWait.Visible = True
        lblWait.Update()
        frmMainStoreScan.Show()
        frmMainStoreScan.cmdBack.Focus()
        lblWait.Visible = False
        Me.Hide()
    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        If frmSettings.Enabled = False Then frmSettings.Enabled = True
        frmSettings.Show()
        frmSettings.cmdClose.Focus()
        Me.Hide()
    End Sub
End Class
