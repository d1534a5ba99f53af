<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReg
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label() With {.Text = "User name:", .Location = New System.Drawing.Point(12, 15), .AutoSize = True}
        Me.txtName = New System.Windows.Forms.TextBox() With {.Name = "txtName", .Location = New System.Drawing.Point(90, 12), .Size = New System.Drawing.Size(220, 20)}
        Me.lblKey = New System.Windows.Forms.Label() With {.Text = "Unlock key:", .Location = New System.Drawing.Point(12, 45), .AutoSize = True}
        Me.txtKey = New System.Windows.Forms.TextBox() With {.Name = "txtKey", .Location = New System.Drawing.Point(90, 42), .Size = New System.Drawing.Size(220, 20)}
        Me.OK_Button = New System.Windows.Forms.Button() With {.Name = "OK_Button", .Text = "OK", .Location = New System.Drawing.Point(154, 76), .Size = New System.Drawing.Size(75, 23)}
        Me.Cancel_Button = New System.Windows.Forms.Button() With {.Name = "Cancel_Button", .Text = "Cancel", .Location = New System.Drawing.Point(235, 76), .Size = New System.Drawing.Size(75, 23)}
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 111)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.txtName, Me.lblKey, Me.txtKey, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unlock Program"
    End Sub
End Class
