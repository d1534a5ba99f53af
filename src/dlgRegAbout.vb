''' <summary>A plain about box: the product, its version and its copyright.</summary>
Public Class dlgRegAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim lbl As New Label() With {.Location = New Point(12, 12), .AutoSize = True,
            .Text = My.Application.Info.ProductName & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.Copyright}
        Dim ok As New Button() With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(187, 76)}
        Controls.AddRange(New Control() {lbl, ok})
        AcceptButton = ok
        ClientSize = New Size(274, 111)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Text = "About"
    End Sub
End Class
