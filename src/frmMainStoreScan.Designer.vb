<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainStoreScan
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
        Me.cmdScanFreight = New System.Windows.Forms.Button
        Me.cmdScanItems = New System.Windows.Forms.Button
        Me.cmdDeleteAll = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdScanFreight
        '
        Me.cmdScanFreight.Location = New System.Drawing.Point(12, 90)
        Me.cmdScanFreight.Name = "cmdScanFreight"
        Me.cmdScanFreight.Size = New System.Drawing.Size(157, 32)
        Me.cmdScanFreight.TabIndex = 0
        Me.cmdScanFreight.Text = "Scan Freight Bill"
        '
        'cmdScanItems
        '
        Me.cmdScanItems.Location = New System.Drawing.Point(12, 127)
        Me.cmdScanItems.Name = "cmdScanItems"
        Me.cmdScanItems.Size = New System.Drawing.Size(157, 32)
        Me.cmdScanItems.TabIndex = 1
        Me.cmdScanItems.Text = "Scan Items"
        '
        'cmdDeleteAll
        '
        Me.cmdDeleteAll.Location = New System.Drawing.Point(12, 203)
        Me.cmdDeleteAll.Name = "cmdDeleteAll"
        Me.cmdDeleteAll.Size = New System.Drawing.Size(157, 32)
        Me.cmdDeleteAll.TabIndex = 3
        Me.cmdDeleteAll.Text = "Delete Items"
        '
        'cmdBack
        '
        Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBack.Location = New System.Drawing.Point(179, 195)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(50, 40)
        Me.cmdBack.TabIndex = 4
        Me.cmdBack.Text = "Back"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 20)
        Me.Label1.Text = "Electronic Pool && Distribution"
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(12, 165)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(157, 32)
        Me.cmdTransfer.TabIndex = 5
        Me.cmdTransfer.Text = "Transfer Items"
        '
        'frmMainStoreScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdDeleteAll)
        Me.Controls.Add(Me.cmdScanItems)
        Me.Controls.Add(Me.cmdScanFreight)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMainStoreScan"
        Me.Text = "EPAD - StoreScan"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdScanFreight As System.Windows.Forms.Button
    Friend WithEvents cmdScanItems As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAll As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
End Class
