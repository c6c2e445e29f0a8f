' Runs a fixed set of show commands on a network device over SSH and appends each session's text
' to the console box, using the host, port and credentials in the text boxes. Those boxes are
' filled from My.Settings at load, where both passwords are stored encrypted, or by picking an
' entry from the host list. The list comes from hosts.xml, parsed at load into parallel arrays
' whose index matches the list position. Each command button brackets its call to Connect with
' Status(1) and Status(0), so the label shows Busy while the UI thread is blocked.
Imports System.Xml
Imports System.Net.Sockets

Public Class Form1
    ''' <summary>
    ''' Caps how many hosts gethosts loads; the host arrays are sized from it, and only indices 0 to
    ''' maxNodes - 1 are ever filled.
    ''' </summary>
    Dim maxNodes As Integer = 5
    ''' <summary>
    ''' Parallel arrays: entry x of each describes the same host, shown at position x of lstHosts.
    ''' </summary>
    Public host_name(maxNodes) As String
    Public hosts_ip(maxNodes) As String
    Public hosts_port(maxNodes) As String
    Public hosts_username(maxNodes) As String
    Public hosts_password(maxNodes) As String
    Public hosts_enablepw(maxNodes) As String

    ''' <summary>
    ''' Restores the last saved connection into the boxes, then fills the host list from hosts.xml.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtUsername.Text = My.Settings.username
        txtPassword.Text = Unprotect(My.Settings.password)
        txtHost.Text = My.Settings.host
        txtPort.Text = My.Settings.port
        txtEnablePW.Text = Unprotect(My.Settings.enablePW)
        gethosts()
    End Sub

    ''' <summary>
    ''' Only tests that a TCP connection to port 22 of a fixed host opens; it sends nothing, and
    ''' Close in Finally releases the socket whether or not Connect threw.
    ''' </summary>
    Private Sub CheckCon()
        Dim Client As New TcpClient
        Try
            Client.Connect("host01.example", 22)
            'Get the stream
            Dim Stream As NetworkStream = Client.GetStream()
            'Check to make sure we can read/write to it
            If Stream.CanWrite And Stream.CanRead Then
                'Connection was good
                MsgBox("Connection Succesful")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Client.Close()
        End Try
    End Sub

    Private Sub btnConnect_Click(sender As System.Object, e As System.EventArgs) Handles btnConnect.Click

            ' Connect sends these before command, waiting for a prompt after each, so the shell
            ' climbs three directories before listing.
            Dim commandargs(2) As String
            commandargs(0) = "cd .."
            commandargs(1) = "cd .."
            commandargs(2) = "cd .."
            Dim command As String = Nothing
            command = "ls"
            Dim value As String
            value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
            rtbRedirectConsole.AppendText(vbNewLine & value & vbNewLine)

    End Sub

    ''' <summary>
    ''' Runs a program without a window and returns all it writes to standard output; ReadToEnd
    ''' blocks until the process closes that stream.
    ''' </summary>
    Function exe(fileName, args)

        Dim proc As New Process

        With proc
            .StartInfo.CreateNoWindow = True
            .StartInfo.UseShellExecute = False
            .StartInfo.RedirectStandardOutput = True
            .StartInfo.FileName = fileName
            .StartInfo.Arguments = args
            .Start()

            exe = .StandardOutput.ReadToEnd

        End With

    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        ' Both passwords go through Protect, so only the same Windows user can read them back.
        My.Settings.username = txtUsername.Text
        My.Settings.password = Protect(txtPassword.Text)
        My.Settings.host = txtHost.Text
        My.Settings.port = txtPort.Text
        My.Settings.enablePW = Protect(txtEnablePW.Text)
    End Sub

    ''' <summary>
    ''' The passwords are kept in My.Settings encrypted for the current user (DPAPI), never as plain text.
    ''' </summary>
    Private Shared Function Protect(text As String) As String
        ' The string becomes UTF-8 bytes, DPAPI encrypts them under the current user's key, and
        ' the ciphertext is kept as Base64 because settings hold text.
        Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(text), Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' A value saved as plain text by an earlier version, or none, is read as it stands.
    ''' </summary>
    Private Shared Function Unprotect(text As String) As String
        Try
            Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(text), Nothing, DataProtectionScope.CurrentUser))
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
            Return text
        End Try
    End Function

    Private Sub btnVersion_Click(sender As System.Object, e As System.EventArgs) Handles btnVersion.Click
        Status(1)
        System.Threading.Thread.Sleep(1000)

        ' terminal length 0 asks the device not to page its output, so long output arrives whole;
        ' a paging pause would not match the prompt pattern and Connect would wait out its
        ' timeout.
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show version"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    ''' <summary>
    ''' Same steps as btnVersion_Click without the pause: paging off, one show command, output
    ''' appended to the console.
    ''' </summary>
    Private Sub btnShowInt_Click(sender As System.Object, e As System.EventArgs) Handles btnShowInt.Click
        Status(1)
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show interface status"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        rtbRedirectConsole.Clear()
    End Sub

    Private Sub btnShowMAC_Click(sender As System.Object, e As System.EventArgs) Handles btnShowMAC.Click
        Status(1)
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show mac address"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    Private Sub btnShowRunning_Click(sender As System.Object, e As System.EventArgs) Handles btnShowRunning.Click
        Status(1)
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show running-config"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    Private Sub btnVlan_Click(sender As System.Object, e As System.EventArgs) Handles btnVlan.Click
        Status(1)
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show vlan"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    Private Sub btnIntConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnIntConfig.Click
        Form2.Show()
    End Sub

    Private Sub btnShowIntDesc_Click(sender As System.Object, e As System.EventArgs) Handles btnShowIntDesc.Click
        Status(1)
        Dim commandargs(0) As String
        commandargs(0) = "terminal length 0"
        Dim command As String = Nothing
        command = "show interface description"
        Dim value As String
        value = Connect(txtHost.Text, txtUsername.Text, txtPassword.Text, txtPort.Text, commandargs, command, txtEnablePW.Text)
        rtbRedirectConsole.AppendText(value & vbNewLine)
        Status(0)
    End Sub

    Private Sub gethosts()
        ' hosts.xml is opened relative to the current working directory.
        Dim reader As XmlReader = XmlReader.Create("hosts.xml")

        Try
            Dim ListCount As Integer = 0
            While (reader.Read())
                    ' Only host start tags count; after ParseHost returns, the reader sits inside
                    ' that host, and Read continues from there to the next one.
                    If reader.NodeType = XmlNodeType.Element And
                reader.Name = "host" Then
                If ListCount < maxNodes Then
                    ParseHost(reader, ListCount)
                    ListCount = ListCount + 1
                Else
                    ' Each host beyond the cap replaces the console text with this message and is
                    ' not loaded.
                    rtbRedirectConsole.Text = "Max number of devices allowed. Must purchase full version to add more."
                End If
                End If
            End While

            Finally
                ' Disposing in Finally closes the file even if parsing throws.
                If (Not reader Is Nothing) Then
                    reader.Dispose()
                End If
            End Try
    End Sub

     Public Sub ParseHost(ByVal MyReader As XmlReader, x As Integer)
        ' ReadToFollowing searches forward in document order, not only within this host, so each
        ' host must carry all six children in this order; a missing one would be taken from the
        ' next host.
        MyReader.ReadToFollowing("host_name")
        Dim AName As String = MyReader.ReadString()
        MyReader.ReadToFollowing("host_ip")
        Dim Aip As String = MyReader.ReadString()
        MyReader.ReadToFollowing("host_port")
        Dim Aport As String = MyReader.ReadString()
        MyReader.ReadToFollowing("host_username")
        Dim Ausername As String = MyReader.ReadString()
        MyReader.ReadToFollowing("host_password")
        Dim Apassword As String = MyReader.ReadString()
        MyReader.ReadToFollowing("host_enablepw")
        Dim Aenablepw As String = MyReader.ReadString()

        Debug.Print("Host Type: " & " " & "Host IP: " & Aip & " " & "Host Port: " & Aport & " " & "Host Username: " & Ausername & " " & "Host Password: " & "****" & " " & "Enable PW: " & "****" & vbNewLine)
        host_name(x) = AName
        hosts_ip(x) = Aip
        hosts_port(x) = Aport
        hosts_username(x) = Ausername
        hosts_password(x) = Apassword
        hosts_enablepw(x) = Aenablepw

        ' Adding to lstHosts in the same order as x keeps list index and array index equal, which
        ' lstHosts_SelectedIndexChanged relies on.
        lstHosts.Items.Add(AName & " - " & Aip)
    End Sub

    Private Sub lstHosts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstHosts.SelectedIndexChanged
        ' The selected index reads the arrays directly; choosing a host overwrites the boxes,
        ' including the values restored from My.Settings.
        Dim index As Integer = lstHosts.SelectedIndex

        txtHost.Text = hosts_ip(index)
        txtPort.Text = hosts_port(index)
        txtUsername.Text = hosts_username(index)
        txtPassword.Text = hosts_password(index)
        txtEnablePW.Text = hosts_enablepw(index)

    End Sub

    Private Sub btnAbout_Click(sender As System.Object, e As System.EventArgs) Handles btnAbout.Click
        About.Show()
    End Sub

    Public Sub Status(state As Integer)
        ' Any value other than 1 means idle.
        If state = 1 Then
            lblStatus.Text = "Status: Busy"
            lblStatus.ForeColor = Color.Red
        Else
            lblStatus.Text = "Status: Idle "
            lblStatus.ForeColor = Color.Green
        End If
        ' The callers block this thread until their command ends, so the label is painted now.
        lblStatus.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Logs in over SSH, sends the enable password when one is given, then each line of commandargs
    ''' and command, waiting for the prompt after each. Returns the session's text, or the message
    ''' of the exception that stopped it.
    ''' </summary>
    Public Function Connect(host As String, username As String, password As String, port As String, commandargs() As String, command As String, enablePW As String) As String
        Dim session As New System.Text.StringBuilder
        ' A prompt is a line that ends in >, # or $, with an optional space.
        Dim prompt As New Regex("[>#$] ?$")
        Dim wait As TimeSpan = TimeSpan.FromSeconds(10)
        Try
            ' CInt throws on a non-numeric port, which the Catch turns into the returned text; the
            ' Using blocks dispose the shell and client even on failure.
            Using client As New SshClient(host, CInt(port), username, password)
                client.Connect()
                ' A dumb terminal of 80 by 24 characters with a 4096-byte buffer.
                Using shell As ShellStream = client.CreateShellStream("dumb", 80, 24, 800, 600, 4096)
                    ' The login banner and first prompt are captured before anything is sent; if
                    ' Expect times out it returns Nothing, which Append adds nothing for, and the
                    ' next line is sent anyway.
                    session.Append(shell.Expect(prompt, wait, -1))
                    ' An empty enable password skips the enable step; otherwise enable is sent,
                    ' the Password: prompt awaited, then the password written.
                    If enablePW <> "" Then
                        shell.WriteLine("enable")
                        session.Append(shell.Expect(New Regex("Password:"), wait, -1))
                        shell.WriteLine(enablePW)
                        session.Append(shell.Expect(prompt, wait, -1))
                    End If
                    ' Concat puts command after the setup lines, so for btnVersion_Click the
                    ' device receives terminal length 0 and then show version.
                    For Each line As String In commandargs.Concat({command})
                        shell.WriteLine(line)
                        session.Append(shell.Expect(prompt, wait, -1))
                    Next
                End Using
                client.Disconnect()
            End Using
            Return session.ToString()
        Catch ex As Exception
            ' Failures come back as text, so callers append them to the console like normal
            ' output.
            Return ex.Message
        End Try
    End Function
End Class
