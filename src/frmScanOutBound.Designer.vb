<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanOutBound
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
        Me.cmdEnter = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTotalScans = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLastScan = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdBack = New System.Windows.Forms.Button
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdEnter
        '
        Me.cmdEnter.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdEnter.Location = New System.Drawing.Point(200, 141)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(25, 23)
        Me.cmdEnter.TabIndex = 98
        Me.cmdEnter.Text = ">"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-16, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 60)
        Me.Label1.Text = "Label1"
        '
        'txtTotalScans
        '
        Me.txtTotalScans.Location = New System.Drawing.Point(157, 181)
        Me.txtTotalScans.Name = "txtTotalScans"
        Me.txtTotalScans.Size = New System.Drawing.Size(41, 23)
        Me.txtTotalScans.TabIndex = 97
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(3, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 20)
        Me.Label12.Text = "Total Items Scanned :"
        '
        'txtLastScan
        '
        Me.txtLastScan.Location = New System.Drawing.Point(82, 110)
        Me.txtLastScan.MaxLength = 20
        Me.txtLastScan.Name = "txtLastScan"
        Me.txtLastScan.Size = New System.Drawing.Size(143, 23)
        Me.txtLastScan.TabIndex = 96
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(3, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 20)
        Me.Label7.Text = "Last Scan :"
        '
        'cmdBack
        '
        Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBack.Location = New System.Drawing.Point(18, 221)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(55, 43)
        Me.cmdBack.TabIndex = 95
        Me.cmdBack.Text = "Back"
        '
        'txtStore
        '
        Me.txtStore.Location = New System.Drawing.Point(122, 57)
        Me.txtStore.MaxLength = 5
        Me.txtStore.Name = "txtStore"
        Me.txtStore.Size = New System.Drawing.Size(88, 23)
        Me.txtStore.TabIndex = 94
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(122, 29)
        Me.txtUser.MaxLength = 3
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(88, 23)
        Me.txtUser.TabIndex = 93
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Store No."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "User ID"
        '
        'frmScanOutBound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTotalScans)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLastScan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.txtStore)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmScanOutBound"
        Me.Text = "frmScanOutBound"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdEnter As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalScans As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLastScan As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bcrOutBound As Intermec.DataCollection.BarcodeReader
End Class
