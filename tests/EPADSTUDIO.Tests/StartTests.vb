''' <summary>
''' Each test starts the program on a Settings table changed by the given SQL, or with the database
''' file removed, and checks what start-up made of it. Checked are the lengths and flags read into
''' the globals, 'Settings Unavailable!' when the Group row is missing, and a single message with
''' the main form still shown when the database is gone.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartReadsLengthsAndFlagsFromSettings()
        Ui(Sub()
               Start("UPDATE Settings SET Length = 8, EditEnable = 0, SDValidate = 0 WHERE Type = 'Item';" &
                     "UPDATE Settings SET Length = 4 WHERE Type = 'Group';")
               Assert.True(App.Forms.Form1.Visible)
               Assert.Empty(Shown)
               Assert.Equal(8, intBarcodeLength)
               Assert.Equal(4, intGroupLength)
               Assert.False(blnEditEnable)
               Assert.True(blnOBValidate)
               Assert.False(blnSDValidate)
           End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutGroupRowShowsSettingsUnavailable()
        Ui(Sub()
               Start("DELETE FROM Settings WHERE Type = 'Group';")
               Assert.Equal({"Settings Unavailable!"}, Shown)
           End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutTheDatabaseShowsOnlyItsError()
        Ui(Sub()
               Start()
               File.Delete(DeviceFolder & "DB_Studio.sdf")
               Start(blnRestart:=True)
               Assert.True(App.Forms.Form1.Visible)
               Assert.Single(Shown)
           End Sub)
    End Sub

End Class
