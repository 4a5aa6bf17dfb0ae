<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFreightStorescan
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.txtInitials = New System.Windows.Forms.TextBox()
        Me.txtHelpers = New System.Windows.Forms.TextBox()
        Me.txtFreightBill = New System.Windows.Forms.TextBox()
        Me.txtStore = New System.Windows.Forms.TextBox()
        Me.txtTotalItems = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtInitials
        '
        Me.txtInitials.Location = New System.Drawing.Point(12, 51)
        Me.txtInitials.MaxLength = 3
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(100, 23)
        Me.txtInitials.TabIndex = 0
        '
        'txtHelpers
        '
        Me.txtHelpers.Location = New System.Drawing.Point(129, 51)
        Me.txtHelpers.MaxLength = 3
        Me.txtHelpers.Name = "txtHelpers"
        Me.txtHelpers.Size = New System.Drawing.Size(100, 23)
        Me.txtHelpers.TabIndex = 1
        '
        'txtFreightBill
        '
        Me.txtFreightBill.Location = New System.Drawing.Point(12, 116)
        Me.txtFreightBill.MaxLength = 50
        Me.txtFreightBill.Name = "txtFreightBill"
        Me.txtFreightBill.Size = New System.Drawing.Size(217, 23)
        Me.txtFreightBill.TabIndex = 2
        '
        'txtStore
        '
        Me.txtStore.Location = New System.Drawing.Point(12, 178)
        Me.txtStore.MaxLength = 10
        Me.txtStore.Name = "txtStore"
        Me.txtStore.Size = New System.Drawing.Size(100, 23)
        Me.txtStore.TabIndex = 3
        '
        'txtTotalItems
        '
        Me.txtTotalItems.Location = New System.Drawing.Point(129, 178)
        Me.txtTotalItems.MaxLength = 6
        Me.txtTotalItems.Name = "txtTotalItems"
        Me.txtTotalItems.Size = New System.Drawing.Size(100, 23)
        Me.txtTotalItems.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOK.Location = New System.Drawing.Point(26, 222)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(72, 20)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "O.K."
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.Location = New System.Drawing.Point(144, 222)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(72, 20)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "User's Initials"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(129, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "No. of Helpers"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.Text = "Scan the Freight Bill"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "Store"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(134, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "Total Items"
        '
        'lblWait
        '
        Me.lblWait.BackColor = System.Drawing.Color.Silver
        Me.lblWait.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblWait.Location = New System.Drawing.Point(72, 113)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(100, 50)
        Me.lblWait.Text = "Wait ...."
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmFreightStorescan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 269)
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtTotalItems)
        Me.Controls.Add(Me.txtStore)
        Me.Controls.Add(Me.txtFreightBill)
        Me.Controls.Add(Me.txtHelpers)
        Me.Controls.Add(Me.txtInitials)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmFreightStorescan"
        Me.Text = "Scan Freight"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtInitials As System.Windows.Forms.TextBox
    Friend WithEvents txtHelpers As System.Windows.Forms.TextBox
    Friend WithEvents txtFreightBill As System.Windows.Forms.TextBox
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalItems As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents bcrStorescan As Intermec.DataCollection.BarcodeReader
End Class
