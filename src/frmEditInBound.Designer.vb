<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditInBound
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
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.txtSeal = New System.Windows.Forms.TextBox
        Me.txtTrailer = New System.Windows.Forms.TextBox
        Me.MainMenu2 = New System.Windows.Forms.MainMenu
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'cmbType
        '
        Me.cmbType.Items.Add("0- HardLine")
        Me.cmbType.Items.Add("1- SoftLine")
        Me.cmbType.Items.Add("2- Pallet")
        Me.cmbType.Items.Add("3- Carton")
        Me.cmbType.Items.Add("4- Mazel")
        Me.cmbType.Items.Add("5- Floor Ready")
        Me.cmbType.Items.Add("6- Supply/Fixture")
        Me.cmbType.Location = New System.Drawing.Point(63, 134)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(151, 23)
        Me.cmbType.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(7, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 20)
        Me.Label2.Text = "Type"
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOK.Location = New System.Drawing.Point(35, 190)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(63, 20)
        Me.cmdOK.TabIndex = 34
        Me.cmdOK.Text = "O.K."
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.Location = New System.Drawing.Point(129, 190)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(63, 20)
        Me.cmdCancel.TabIndex = 33
        Me.cmdCancel.Text = "Cancel"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(63, 109)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(151, 23)
        Me.txtGroup.TabIndex = 32
        '
        'txtSeal
        '
        Me.txtSeal.Location = New System.Drawing.Point(63, 85)
        Me.txtSeal.Name = "txtSeal"
        Me.txtSeal.Size = New System.Drawing.Size(151, 23)
        Me.txtSeal.TabIndex = 31
        '
        'txtTrailer
        '
        Me.txtTrailer.Location = New System.Drawing.Point(63, 61)
        Me.txtTrailer.Name = "txtTrailer"
        Me.txtTrailer.Size = New System.Drawing.Size(151, 23)
        Me.txtTrailer.TabIndex = 30
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(63, 37)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.ReadOnly = True
        Me.txtItem.Size = New System.Drawing.Size(151, 23)
        Me.txtItem.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(7, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 20)
        Me.Label5.Text = "Group"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(7, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 20)
        Me.Label4.Text = "Seal"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(7, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.Text = "Trailer"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(7, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.Text = "Item"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(7, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 20)
        Me.Label6.Text = "Condition"
        '
        'cmbStatus
        '
        Me.cmbStatus.Items.Add("GOOD")
        Me.cmbStatus.Items.Add("Water Damaged")
        Me.cmbStatus.Items.Add("Crushed")
        Me.cmbStatus.Items.Add("Re-Taped")
        Me.cmbStatus.Items.Add("Barcode")
        Me.cmbStatus.Items.Add("Obvious Damage")
        Me.cmbStatus.Items.Add("Open Carton")
        Me.cmbStatus.Items.Add("Busted Over Pack")
        Me.cmbStatus.Items.Add("Crushed Under Pack")
        Me.cmbStatus.Items.Add("Damaged,Destroyed, Not Delivered")
        Me.cmbStatus.Location = New System.Drawing.Point(74, 161)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(140, 23)
        Me.cmbStatus.TabIndex = 45
        '
        'frmEditInBound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(223, 214)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.txtSeal)
        Me.Controls.Add(Me.txtTrailer)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmEditInBound"
        Me.Text = "Edit Item"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents txtSeal As System.Windows.Forms.TextBox
    Friend WithEvents txtTrailer As System.Windows.Forms.TextBox
    Private WithEvents MainMenu2 As System.Windows.Forms.MainMenu
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
End Class
