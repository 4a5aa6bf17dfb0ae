<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainInBound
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
        Me.cmdScan = New System.Windows.Forms.Button
        Me.cmdView = New System.Windows.Forms.Button
        Me.cmdDeleteAll = New System.Windows.Forms.Button
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdViewShort = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdScan
        '
        Me.cmdScan.Location = New System.Drawing.Point(34, 58)
        Me.cmdScan.Name = "cmdScan"
        Me.cmdScan.Size = New System.Drawing.Size(113, 30)
        Me.cmdScan.TabIndex = 0
        Me.cmdScan.Text = "Scan Items"
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(34, 97)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(113, 30)
        Me.cmdView.TabIndex = 1
        Me.cmdView.Text = "View Over Items"
        '
        'cmdDeleteAll
        '
        Me.cmdDeleteAll.Location = New System.Drawing.Point(34, 175)
        Me.cmdDeleteAll.Name = "cmdDeleteAll"
        Me.cmdDeleteAll.Size = New System.Drawing.Size(113, 30)
        Me.cmdDeleteAll.TabIndex = 3
        Me.cmdDeleteAll.Text = "Delete All Items"
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(34, 214)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(113, 30)
        Me.cmdTransfer.TabIndex = 4
        Me.cmdTransfer.Text = "Transfer Items"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdExit.Location = New System.Drawing.Point(162, 172)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(56, 48)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "Back"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 20)
        Me.Label1.Text = "Electronic Pool && Distribution"
        '
        'cmdViewShort
        '
        Me.cmdViewShort.Location = New System.Drawing.Point(34, 136)
        Me.cmdViewShort.Name = "cmdViewShort"
        Me.cmdViewShort.Size = New System.Drawing.Size(113, 30)
        Me.cmdViewShort.TabIndex = 5
        Me.cmdViewShort.Text = "View Short Items"
        '
        'frmMainInBound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.cmdViewShort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.cmdDeleteAll)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdScan)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMainInBound"
        Me.Text = "EPAD - InBound"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdScan As System.Windows.Forms.Button
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAll As System.Windows.Forms.Button
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdViewShort As System.Windows.Forms.Button
End Class
