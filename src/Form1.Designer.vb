<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.cmdInBound = New System.Windows.Forms.Button
        Me.cmdOutBound = New System.Windows.Forms.Button
        Me.cmdStorescan = New System.Windows.Forms.Button
        Me.cmdPallet = New System.Windows.Forms.Button
        Me.lblVersion = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSettings = New System.Windows.Forms.Button
        Me.lblWait = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdInBound
        '
        Me.cmdInBound.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdInBound.Location = New System.Drawing.Point(21, 37)
        Me.cmdInBound.Name = "cmdInBound"
        Me.cmdInBound.Size = New System.Drawing.Size(92, 33)
        Me.cmdInBound.TabIndex = 0
        Me.cmdInBound.Text = "InBound"
        '
        'cmdOutBound
        '
        Me.cmdOutBound.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOutBound.Location = New System.Drawing.Point(21, 119)
        Me.cmdOutBound.Name = "cmdOutBound"
        Me.cmdOutBound.Size = New System.Drawing.Size(92, 33)
        Me.cmdOutBound.TabIndex = 1
        Me.cmdOutBound.Text = "OutBound"
        '
        'cmdStorescan
        '
        Me.cmdStorescan.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdStorescan.Location = New System.Drawing.Point(21, 160)
        Me.cmdStorescan.Name = "cmdStorescan"
        Me.cmdStorescan.Size = New System.Drawing.Size(92, 33)
        Me.cmdStorescan.TabIndex = 2
        Me.cmdStorescan.Text = "Storescan"
        '
        'cmdPallet
        '
        Me.cmdPallet.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPallet.Location = New System.Drawing.Point(21, 78)
        Me.cmdPallet.Name = "cmdPallet"
        Me.cmdPallet.Size = New System.Drawing.Size(92, 33)
        Me.cmdPallet.TabIndex = 3
        Me.cmdPallet.Text = "Pallet"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(147, 34)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(76, 19)
        Me.lblVersion.Text = "Version 1.0"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdExit.Location = New System.Drawing.Point(159, 161)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(56, 48)
        Me.cmdExit.TabIndex = 23
        Me.cmdExit.Text = "Exit"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(16, 239)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "Powered by Contoso && Partners..."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(61, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 19)
        Me.Label1.Text = "EPAD STUDIO"
        '
        'cmdSettings
        '
        Me.cmdSettings.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSettings.Location = New System.Drawing.Point(21, 201)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(92, 33)
        Me.cmdSettings.TabIndex = 24
        Me.cmdSettings.Text = "Settings"
        '
        'lblWait
        '
        Me.lblWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblWait.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblWait.Location = New System.Drawing.Point(119, 109)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(100, 28)
        Me.lblWait.Text = "Wait ...."
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(232, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.cmdSettings)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPallet)
        Me.Controls.Add(Me.cmdStorescan)
        Me.Controls.Add(Me.cmdOutBound)
        Me.Controls.Add(Me.cmdInBound)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ResumeLayout(False)

    End Sub

#Region " ControlS"
    Friend WithEvents cmdInBound As System.Windows.Forms.Button
    Friend WithEvents cmdOutBound As System.Windows.Forms.Button
    Friend WithEvents cmdStorescan As System.Windows.Forms.Button
    Friend WithEvents cmdPallet As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents lblWait As System.Windows.Forms.Label

#End Region
End Class
