Public Class Form2

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        ' The lines go to the interface named in txtInterface, on the host in the main window.
        Dim commandargs As New List(Of String)
        commandargs.Add("configure terminal")
        commandargs.Add("interface " & txtInterface.Text)
        For Each line As String In txtConfig.Lines
            If line.Trim() <> "" Then commandargs.Add(line)
        Next
        Dim value As String
        value = Form1.Connect(Form1.txtHost.Text, Form1.txtUsername.Text, Form1.txtPassword.Text, Form1.txtPort.Text, commandargs.ToArray(), "end", Form1.txtEnablePW.Text)
        rtbOutput.AppendText(value & vbNewLine)
    End Sub
End Class
