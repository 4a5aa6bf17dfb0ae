<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMainOutBound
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.cmdDeleteAll = New System.Windows.Forms.Button
        Me.cmdView = New System.Windows.Forms.Button
        Me.cmdScan = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(7, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(227, 20)
        Me.Label1.Text = "Electronic Pool && Distribution"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdExit.Location = New System.Drawing.Point(161, 190)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(56, 48)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "Back"
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(23, 208)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(107, 30)
        Me.cmdTransfer.TabIndex = 10
        Me.cmdTransfer.Text = "Transfer Items"
        '
        'cmdDeleteAll
        '
        Me.cmdDeleteAll.Location = New System.Drawing.Point(23, 163)
        Me.cmdDeleteAll.Name = "cmdDeleteAll"
        Me.cmdDeleteAll.Size = New System.Drawing.Size(107, 30)
        Me.cmdDeleteAll.TabIndex = 9
        Me.cmdDeleteAll.Text = "Delete All Items"
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(23, 121)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(107, 30)
        Me.cmdView.TabIndex = 8
        Me.cmdView.Text = "View/Edit Items"
        '
        'cmdScan
        '
        Me.cmdScan.Location = New System.Drawing.Point(23, 79)
        Me.cmdScan.Name = "cmdScan"
        Me.cmdScan.Size = New System.Drawing.Size(107, 31)
        Me.cmdScan.TabIndex = 6
        Me.cmdScan.Text = "Scan Items"
        '
        'frmMainOutBound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.cmdDeleteAll)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdScan)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMainOutBound"
        Me.Text = "EPAD - OutBound"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAll As System.Windows.Forms.Button
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents cmdScan As System.Windows.Forms.Button
End Class
