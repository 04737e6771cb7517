''' <summary>
''' Operator password dialog. The password typed sets OperatePower: the engineer's (InitValue(6))
''' gives 1, technician 1's (InitValue(4)) 2, technician 2's (InitValue(5)) 3. No match, an empty
''' entry or Cancel leaves OperatePower as it was.
''' </summary>
Public Class InPW
    Private Sub InPW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InitValue(1) = 1 Then
            Text = "Password" : Label1.Text = "Password" : OK_Button.Text = "OK" : Cancel_Button.Text = "Cancel"
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Select Case TextBox1.Text
            Case ""
            Case InitValue(6) : OperatePower = 1
            Case InitValue(4) : OperatePower = 2
            Case InitValue(5) : OperatePower = 3
        End Select
        DialogResult = DialogResult.OK
    End Sub

    Private Sub InPW_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Text = ""
    End Sub
End Class
