<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.lblItem = New System.Windows.Forms.Label
        Me.chkEdit = New System.Windows.Forms.CheckBox
        Me.lblStore = New System.Windows.Forms.Label
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.lblMax = New System.Windows.Forms.Label
        Me.txtMax = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdGetMax = New System.Windows.Forms.Button
        Me.cmdSetMax = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblGroup = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.chkValidate = New System.Windows.Forms.CheckBox
        Me.chkValidateSD = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(156, 20)
        Me.txtItem.MaxLength = 2
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(42, 23)
        Me.txtItem.TabIndex = 0
        '
        'lblItem
        '
        Me.lblItem.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblItem.Location = New System.Drawing.Point(30, 24)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(120, 20)
        Me.lblItem.Text = "Item Length"
        '
        'chkEdit
        '
        Me.chkEdit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.chkEdit.Location = New System.Drawing.Point(30, 69)
        Me.chkEdit.Name = "chkEdit"
        Me.chkEdit.Size = New System.Drawing.Size(165, 20)
        Me.chkEdit.TabIndex = 2
        Me.chkEdit.Text = " Edit Item Enabled ?"
        '
        'lblStore
        '
        Me.lblStore.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblStore.Location = New System.Drawing.Point(42, 145)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(57, 20)
        Me.lblStore.Text = "Store"
        '
        'txtStore
        '
        Me.txtStore.Location = New System.Drawing.Point(134, 140)
        Me.txtStore.Name = "txtStore"
        Me.txtStore.Size = New System.Drawing.Size(53, 23)
        Me.txtStore.TabIndex = 4
        '
        'lblMax
        '
        Me.lblMax.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblMax.Location = New System.Drawing.Point(40, 171)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(76, 20)
        Me.lblMax.Text = "Max Items"
        '
        'txtMax
        '
        Me.txtMax.Location = New System.Drawing.Point(134, 168)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(53, 23)
        Me.txtMax.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(20, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 115)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(211, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 115)
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(20, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 4)
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(20, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 4)
        '
        'cmdGetMax
        '
        Me.cmdGetMax.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdGetMax.Location = New System.Drawing.Point(44, 196)
        Me.cmdGetMax.Name = "cmdGetMax"
        Me.cmdGetMax.Size = New System.Drawing.Size(53, 20)
        Me.cmdGetMax.TabIndex = 14
        Me.cmdGetMax.Text = "Get"
        '
        'cmdSetMax
        '
        Me.cmdSetMax.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSetMax.Location = New System.Drawing.Point(134, 196)
        Me.cmdSetMax.Name = "cmdSetMax"
        Me.cmdSetMax.Size = New System.Drawing.Size(53, 20)
        Me.cmdSetMax.TabIndex = 15
        Me.cmdSetMax.Text = "Set"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.Location = New System.Drawing.Point(80, 231)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(77, 26)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSave.Location = New System.Drawing.Point(161, 102)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(47, 25)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "Save"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(20, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 115)
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(211, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 115)
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(21, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 4)
        '
        'lblGroup
        '
        Me.lblGroup.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblGroup.Location = New System.Drawing.Point(30, 49)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(120, 20)
        Me.lblGroup.Text = "Group Length"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(156, 46)
        Me.txtGroup.MaxLength = 2
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(42, 23)
        Me.txtGroup.TabIndex = 0
        '
        'chkValidate
        '
        Me.chkValidate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.chkValidate.Location = New System.Drawing.Point(30, 90)
        Me.chkValidate.Name = "chkValidate"
        Me.chkValidate.Size = New System.Drawing.Size(126, 20)
        Me.chkValidate.TabIndex = 26
        Me.chkValidate.Text = "OB Validate Rqd?"
        '
        'chkValidateSD
        '
        Me.chkValidateSD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.chkValidateSD.Location = New System.Drawing.Point(30, 110)
        Me.chkValidateSD.Name = "chkValidateSD"
        Me.chkValidateSD.Size = New System.Drawing.Size(126, 20)
        Me.chkValidateSD.TabIndex = 38
        Me.chkValidateSD.Text = "SD Validate Rqd?"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(232, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkValidateSD)
        Me.Controls.Add(Me.chkValidate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSetMax)
        Me.Controls.Add(Me.cmdGetMax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMax)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.txtStore)
        Me.Controls.Add(Me.lblStore)
        Me.Controls.Add(Me.chkEdit)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.txtItem)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Text = "                        Settings"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents chkEdit As System.Windows.Forms.CheckBox
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdGetMax As System.Windows.Forms.Button
    Friend WithEvents cmdSetMax As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents chkValidate As System.Windows.Forms.CheckBox
    Friend WithEvents chkValidateSD As System.Windows.Forms.CheckBox
End Class
