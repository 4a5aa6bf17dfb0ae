<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanInBound
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.cmdEnter = New System.Windows.Forms.Button
        Me.txtTotalScans = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLastScan = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTrailer = New System.Windows.Forms.TextBox
        Me.txtSeal = New System.Windows.Forms.TextBox
        Me.cmdBack = New System.Windows.Forms.Button
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 20)
        Me.Label6.Text = "Condition"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.Text = "Item Type"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 20)
        Me.Label5.Text = "Group Name"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(82, 141)
        Me.txtGroup.MaxLength = 20
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(152, 23)
        Me.txtGroup.TabIndex = 26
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
        Me.cmbStatus.Location = New System.Drawing.Point(81, 168)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(152, 23)
        Me.cmbStatus.TabIndex = 27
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
        Me.cmbType.Location = New System.Drawing.Point(83, 114)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(126, 23)
        Me.cmbType.TabIndex = 28
        '
        'cmdEnter
        '
        Me.cmdEnter.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdEnter.Location = New System.Drawing.Point(205, 221)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(25, 23)
        Me.cmdEnter.TabIndex = 73
        Me.cmdEnter.Text = ">"
        '
        'txtTotalScans
        '
        Me.txtTotalScans.Location = New System.Drawing.Point(156, 229)
        Me.txtTotalScans.Name = "txtTotalScans"
        Me.txtTotalScans.Size = New System.Drawing.Size(41, 23)
        Me.txtTotalScans.TabIndex = 72
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(7, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 20)
        Me.Label12.Text = "Total Items Scanned "
        '
        'txtLastScan
        '
        Me.txtLastScan.Location = New System.Drawing.Point(80, 195)
        Me.txtLastScan.MaxLength = 20
        Me.txtLastScan.Name = "txtLastScan"
        Me.txtLastScan.Size = New System.Drawing.Size(152, 23)
        Me.txtLastScan.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(7, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 20)
        Me.Label7.Text = "Last Scan"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "User ID"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Trailer No."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.Text = "Seal No."
        '
        'txtTrailer
        '
        Me.txtTrailer.Location = New System.Drawing.Point(85, 60)
        Me.txtTrailer.MaxLength = 25
        Me.txtTrailer.Name = "txtTrailer"
        Me.txtTrailer.Size = New System.Drawing.Size(88, 23)
        Me.txtTrailer.TabIndex = 23
        '
        'txtSeal
        '
        Me.txtSeal.Location = New System.Drawing.Point(84, 87)
        Me.txtSeal.MaxLength = 25
        Me.txtSeal.Name = "txtSeal"
        Me.txtSeal.Size = New System.Drawing.Size(88, 23)
        Me.txtSeal.TabIndex = 24
        '
        'cmdBack
        '
        Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBack.Location = New System.Drawing.Point(180, 49)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(52, 43)
        Me.cmdBack.TabIndex = 0
        Me.cmdBack.Text = "Back"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(86, 33)
        Me.txtUser.MaxLength = 3
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(88, 23)
        Me.txtUser.TabIndex = 43
        '
        'frmScanInBound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.txtTotalScans)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLastScan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.txtSeal)
        Me.Controls.Add(Me.txtTrailer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmScanInBound"
        Me.Text = "EPAD - Scan InBound"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdEnter As System.Windows.Forms.Button
    Friend WithEvents txtTotalScans As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLastScan As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTrailer As System.Windows.Forms.TextBox
    Friend WithEvents txtSeal As System.Windows.Forms.TextBox
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents bcrInBound As Intermec.DataCollection.BarcodeReader
End Class
