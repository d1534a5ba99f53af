' Form for editing per-channel servo settings. Each enable checkbox turns its channel's servo
' number, min, max, default and reverse controls on or off, both at load and whenever the box
' changes. Limit boxes are checked one at a time as they lose focus, and OK checks the enabled
' channels together before accepting. The card chosen on frmMain decides at load which extra
' controls can be used. On success the form sets DialogResult and hides itself.
Imports System.ComponentModel

Public Class dlgPuppetOptions
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Each pair among the first nine channels is compared once, since j starts after i. A pair
        ' is tested only when both channels are enabled, so disabled channels may share a servo
        ' number.
        For i As Integer = 0 To 7
            If pEnable(i).Checked Then
                For j As Integer = i + 1 To 8
                    If pEnable(j).Checked Then
                        If pServo(i).Value = pServo(j).Value Then
                            MessageBox.Show("All channels must have a unique servo number.", "Duplicate Servo Number(s)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Next

        ' Only channels 0 to 5 get the range check, and equal values pass. For example, min 100
        ' with default 50 fails the first test, and default 50 with max 40 fails the second.
        For i As Integer = 0 To 5
            If pEnable(i).Checked Then
                If CInt(pMin(i).Text) > CInt(pDefault(i).Text) Then
                    MessageBox.Show("All MINIMUM values must be less than or equal to the DEFAULT values.", "Servo value error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If CInt(pDefault(i).Text) > CInt(pMax(i).Text) Then
                    MessageBox.Show("All MAXIMUM values must be greater than or equal to the DEFAULT values.", "Servo value error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        Next

        ' This is reached only when every check passed. Any failure above exits while the form is
        ' still shown.
        DialogResult = DialogResult.OK
        Me.Hide()

    End Sub

    Private Sub Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnJSB1.CheckedChanged, chkEnJSB2.CheckedChanged, chkEnJSB3.CheckedChanged, _
        chkEnJS1.CheckedChanged, chkEnJS2.CheckedChanged, chkEnJS3.CheckedChanged, chkEnX.CheckedChanged, chkEnY.CheckedChanged, chkEnZ.CheckedChanged,
        chkEnBS.CheckedChanged, chkEYE.CheckedChanged, chkEnPWR.CheckedChanged

        ' sender is typed Object, so Name and Checked are resolved at run time. Channel 11 also
        ' controls pValue(0).
        If sender.Name = pEnable(11).Name Then
            pValue(0).Enabled = sender.Checked
        End If

        ' The sender is matched to its channel by control name, and the loop stops at the first
        ' match.
        For i As Integer = 0 To pEnable.Length - 1
            If sender.Name = pEnable(i).Name Then
                pServo(i).Enabled = sender.Checked
                pMax(i).Enabled = sender.Checked
                pDefault(i).Enabled = sender.Checked
                pMin(i).Enabled = sender.Checked
                pReverse(i).Enabled = sender.Checked
                Exit For
            End If
        Next

    End Sub

    Private Sub dlgPuppetOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This needs the exact card text, whereas pValue(1) below only needs the text to contain
        ' LOR.
        If frmMain.cmbCard.Text = "DMX BoC" Then
            groupboxBS.Enabled = True
        Else
            groupboxBS.Enabled = False
        End If

        ' This makes each channel's controls match its checkbox, however the boxes were set before
        ' the form loads.
        For i As Integer = 0 To pEnable.Length - 1
            pServo(i).Enabled = pEnable(i).Checked
            pMax(i).Enabled = pEnable(i).Checked
            pDefault(i).Enabled = pEnable(i).Checked
            pMin(i).Enabled = pEnable(i).Checked
            pReverse(i).Enabled = pEnable(i).Checked
        Next

        pValue(0).Enabled = pEnable(11).Checked         'Eye Channel Enable
        pValue(1).Enabled = frmMain.cmbCard.Text.Contains("LOR")
    End Sub

    Private Sub Limit_Validating(sender As Object, e As CancelEventArgs) Handles txtMinX.Validating, txtMaxX.Validating, txtDfltX.Validating, _
        txtMinY.Validating, txtMaxY.Validating, txtDfltY.Validating, txtMinZ.Validating, txtMaxZ.Validating, txtDfltZ.Validating, txtMinJS1.Validating, _
        txtMaxJS1.Validating, txtDfltJS1.Validating, txtMinJS2.Validating, txtMaxJS2.Validating, txtDfltJS2.Validating, txtMinJS3.Validating, txtMaxJS3.Validating, _
        txtDfltJS3.Validating, txtMinJSB1.Validating, txtMaxJSB1.Validating, txtMinJSB2.Validating, txtMaxJSB2.Validating, _
        txtMinJSB3.Validating, txtMaxJSB3.Validating

        ' IsNumeric is checked first and a value past the Integer range is refused, so CInt cannot
        ' throw, and cancelling keeps focus in the box until it holds a number.
        If Not IsNumeric(sender.text) Then
            MessageBox.Show("Value must be numeric")
            e.Cancel = True
            Exit Sub
        End If

        ' For example, 3000000000 is larger than 2147483647 and is refused here.
        If Math.Abs(CDbl(sender.text)) > Integer.MaxValue Then
            MessageBox.Show("Value is too large.")
            e.Cancel = True
            Exit Sub
        End If

        ' CInt rounds to the nearest whole number, so -0.4 becomes 0 and passes, while -0.6
        ' becomes -1 and is refused.
        If CInt(sender.text) < 0 Then
            MessageBox.Show("Value must be non-negative.")
            e.Cancel = True
        End If
    End Sub

End Class
