Public Class activate

    'Show this machine's id, formed as Form1.check_activation forms it
    Private Sub activate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = StringFunctions.Reverse(clsComputerInfo.GetProcessorId() & clsComputerInfo.GetHDSerial())
    End Sub

    'Send the machine id and the key to the licence server
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If registration.register(TextBox1.Text, TextBox2.Text) Then
            MessageBox.Show("CHAPEL is activated. Please restart CHAPEL.", "Activate", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            MessageBox.Show("Error 122: The activation key was refused.", "Error 122", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
