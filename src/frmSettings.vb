' Shows and edits the item and group lengths plus three flags. On load, and whenever the form
' gains focus or changes visibility, the controls are filled from the global values. Save copies
' the checkbox states into those globals, then updates the Item and Group rows of the Settings
' table in a SQL Server Compact file.
Imports System.Data.SqlServerCe

Public Class frmSettings

    ''' <summary>
    ''' These connection and command fields are rebuilt on every save.
    ''' </summary>
    Dim strConn As String
    Dim conSQL As SqlCeConnection
    Dim strSQL As String
    Dim cmdUpdate As SqlCeCommand

    ''' <summary>
    ''' Runs each time the form is shown or regains focus, so any unsaved text in txtItem and txtGroup and the
    ''' Edit box state are replaced with the current global values.
    ''' </summary>
    Private Sub frmSettings_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.VisibleChanged

        Initialize_Settings()
        Me.txtItem.Text = intBarcodeLength.ToString
        Me.txtGroup.Text = intGroupLength.ToString
        Me.chkEdit.Checked = blnEditEnable

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Initialize_Settings()
        Me.txtItem.Text = intBarcodeLength.ToString
        Me.txtGroup.Text = intGroupLength.ToString
        Me.chkEdit.Checked = blnEditEnable
        ' Only Load sets the two validation boxes, because the focus handler leaves them
        ' unchanged.
        Me.chkValidate.Checked = blnOBValidate
        Me.chkValidateSD.Checked = blnSDValidate

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Form1.Show()
        Form1.cmdExit.Focus()
        ' Hiding rather than closing keeps this instance for the next Show.
        Me.Hide()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            ' The globals change before the database write, so they keep the new values even if
            ' the update below fails.
            If chkEdit.CheckState = CheckState.Checked Then
                blnEditEnable = True
            Else
                blnEditEnable = False
            End If

            If chkValidate.CheckState = CheckState.Checked Then
                blnOBValidate = True
            Else
                blnOBValidate = False
            End If

            If chkValidateSD.CheckState = CheckState.Checked Then
                blnSDValidate = True
            Else
                blnSDValidate = False
            End If

            strConn = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
            conSQL = New SqlCeConnection(strConn)
            conSQL.Open()

            ' Integer.Parse throws on text such as "12a", which skips both updates. Each Boolean
            ' is concatenated as its string form, for example 'True'.
            strSQL = "UPDATE Settings SET Length=" & Integer.Parse(txtItem.Text) & ", EditEnable='" & blnEditEnable & "', " & _
            "OBValidate='" & blnOBValidate & "', SDValidate='" & blnSDValidate & "' WHERE Type='Item'"

            cmdUpdate = New SqlCeCommand(strSQL, conSQL)

            cmdUpdate.ExecuteNonQuery()

            ' The Group row takes only a length, because the three flags are stored on the Item
            ' row.
            strSQL = "UPDATE Settings SET Length=" & Integer.Parse(txtGroup.Text) & " WHERE Type='Group'"
            cmdUpdate = New SqlCeCommand(strSQL, conSQL)
            cmdUpdate.ExecuteNonQuery()

            conSQL.Close()
            MessageBox.Show("Saved !", "Caution")

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            conSQL.Close()

        End Try


    End Sub


End Class
