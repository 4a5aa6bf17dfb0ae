''' <summary>The menu's Settings and Exit.</summary>
Public Class MenuTests

    <Fact>
    Public Sub SettingsSaveStandsAfterARestart()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdSettings)
               With App.Forms.frmSettings
                   ' Fresh settings hold an item length of 6 and a group length of 5; the save
                   ' below replaces them with 8 and 4 and clears only the Validate box.
                   Assert.Equal({"6", "5"}, {.txtItem.Text, .txtGroup.Text})
                   .txtItem.Text = "8"
                   .txtGroup.Text = "4"
                   .chkValidate.Checked = False
                   Click(.cmdSave)
               End With
               Assert.Equal({"Saved !"}, Shown)
               ' Restarting makes the program read the values again, so the checks that follow
               ' prove the save reached storage and did not only change what was held in memory.
               Start(blnRestart:=True)
               Assert.Equal({8, 4}, {intBarcodeLength, intGroupLength})
               Assert.True(blnEditEnable And Not blnOBValidate And blnSDValidate)
               Click(App.Forms.Form1.cmdSettings)
               With App.Forms.frmSettings
                   Assert.Equal({"8", "4"}, {.txtItem.Text, .txtGroup.Text})
                   Assert.True(.chkEdit.Checked And Not .chkValidate.Checked And .chkValidateSD.Checked)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSaveOfAGroupLengthThatIsNoNumberShowsTheErrorAndSavesNothingMore()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdSettings)
               App.Forms.frmSettings.txtItem.Text = "7"
               ' The group value x5 is no number, yet the row check below still expects Item at 7:
               ' the item length is stored before the group is refused, and the group keeps 5.
               App.Forms.frmSettings.txtGroup.Text = "x5"
               Click(App.Forms.frmSettings.cmdSave)
               Assert.Single(Shown)
               Assert.NotEqual("Saved !", Shown(0))
               Assert.Equal({"Item|7", "Group|5"}, Rows("SELECT Type, Length FROM Settings"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesEveryScreen()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               Click(App.Forms.frmScanInBound.cmdBack)
               Click(App.Forms.frmMainInBound.cmdExit)
               Click(App.Forms.Form1.cmdSettings)
               Click(App.Forms.frmSettings.cmdClose)
               ' Closing Form1, the form that Sub Main runs, is what ends the program.
               Dim frmScreens() As Form = {App.Forms.Form1, App.Forms.frmMainInBound}
               Click(App.Forms.Form1.cmdExit)
               Assert.Empty(Shown)
               Assert.Equal({True, True}, frmScreens.Select(Function(frmScreen) frmScreen.IsDisposed))
           End Sub)
    End Sub

End Class
