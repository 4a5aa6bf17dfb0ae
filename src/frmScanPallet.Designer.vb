<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanPallet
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtStoreItems = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdMain = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdEnter = New System.Windows.Forms.Button
        Me.txtTotalScans = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLastScan = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmdNext = New System.Windows.Forms.Button
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtStoreItems
        '
        Me.txtStoreItems.Location = New System.Drawing.Point(165, 159)
        Me.txtStoreItems.Name = "txtStoreItems"
        Me.txtStoreItems.ReadOnly = True
        Me.txtStoreItems.Size = New System.Drawing.Size(41, 23)
        Me.txtStoreItems.TabIndex = 116
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(14, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 20)
        Me.Label9.Text = "Current Store Items :"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 1)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(231, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 214)
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(225, 1)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 216)
        '
        'cmdMain
        '
        Me.cmdMain.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMain.Location = New System.Drawing.Point(174, 232)
        Me.cmdMain.Name = "cmdMain"
        Me.cmdMain.Size = New System.Drawing.Size(55, 29)
        Me.cmdMain.TabIndex = 114
        Me.cmdMain.Text = "Main"
        '
        'cmdBack
        '
        Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBack.Location = New System.Drawing.Point(27, 231)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(55, 29)
        Me.cmdBack.TabIndex = 113
        Me.cmdBack.Text = "Back"
        '
        'cmdEnter
        '
        Me.cmdEnter.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdEnter.Location = New System.Drawing.Point(199, 131)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(25, 23)
        Me.cmdEnter.TabIndex = 112
        Me.cmdEnter.Text = ">"
        '
        'txtTotalScans
        '
        Me.txtTotalScans.Location = New System.Drawing.Point(165, 192)
        Me.txtTotalScans.Name = "txtTotalScans"
        Me.txtTotalScans.ReadOnly = True
        Me.txtTotalScans.Size = New System.Drawing.Size(41, 23)
        Me.txtTotalScans.TabIndex = 111
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(14, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 20)
        Me.Label12.Text = "Total Items Scanned :"
        '
        'txtLastScan
        '
        Me.txtLastScan.Location = New System.Drawing.Point(59, 102)
        Me.txtLastScan.MaxLength = 26
        Me.txtLastScan.Name = "txtLastScan"
        Me.txtLastScan.Size = New System.Drawing.Size(166, 23)
        Me.txtLastScan.TabIndex = 110
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(14, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 38)
        Me.Label7.Text = "Last Scan"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(59, 73)
        Me.txtGroup.MaxLength = 26
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(166, 23)
        Me.txtGroup.TabIndex = 109
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 59)
        Me.Label8.Text = "Label8"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(14, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.Text = "Group"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(14, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "User ID"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(14, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 20)
        Me.Label10.Text = "Store No."
        '
        'cmdNext
        '
        Me.cmdNext.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNext.Location = New System.Drawing.Point(203, 21)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(20, 43)
        Me.cmdNext.TabIndex = 133
        Me.cmdNext.Text = ">"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(97, 18)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(88, 23)
        Me.txtUser.TabIndex = 145
        '
        'txtStore
        '
        Me.txtStore.Location = New System.Drawing.Point(97, 46)
        Me.txtStore.Name = "txtStore"
        Me.txtStore.Size = New System.Drawing.Size(88, 23)
        Me.txtStore.TabIndex = 146
        '
        'frmScanPallet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.txtStore)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtStoreItems)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdMain)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.txtTotalScans)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLastScan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmScanPallet"
        Me.Text = "Scan Pallet"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtStoreItems As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdMain As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdEnter As System.Windows.Forms.Button
    Friend WithEvents txtTotalScans As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLastScan As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
End Class
