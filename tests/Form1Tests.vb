' Each test starts Form1 as the program does, as the default instance, in a working folder of its
' own that holds the hosts.xml that Form1 reads. The switch and server are those of stubs/ssh-host.
Public Class Form1Tests
    Implements IDisposable

    Private Shared Function HostsXml(count As Integer) As String
        Dim xml As String = "<hosts>"
        For i As Integer = 1 To count
            xml &= $"<host><host_name>sw{i}</host_name><host_ip>127.0.0.{i}</host_ip><host_port>{2200 + i}</host_port>" &
                   $"<host_username>user{i}</host_username><host_password>pw{i}</host_password><host_enablepw>en{i}</host_enablepw></host>"
        Next
        Return xml & "</hosts>"
    End Function

    Private Shared Function Start(hosts As String) As Global.CiscoGUI.Form1
        ' Each call moves the process to a new random temp folder, so the hosts.xml written next
        ' is the one Form1 finds by its relative name, and tests never share files.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText("hosts.xml", hosts)
        ' The default instance is used because the program's own code, such as Form2, reaches the
        ' main window through Form1.
        Dim form As Global.CiscoGUI.Form1 = Global.CiscoGUI.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ' Form1 with the program's own hosts.xml, and the named host picked in the list.
    Private Shared Function StartOn(name As String) As Global.CiscoGUI.Form1
        Dim form As Global.CiscoGUI.Form1 = Start(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hosts.xml")))
        ' The list text follows the "name - address" pattern checked in the first test, and
        ' setting SelectedItem raises the selection change that fills the connection boxes.
        form.lstHosts.SelectedItem = name & " - 127.0.0.1"
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first because closing a form removes it from
        ' Application.OpenForms while the loop walks it.
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub StartListsHostsAndPickingOneFillsTheBoxes()
        Dim form As Global.CiscoGUI.Form1 = Start(HostsXml(2))
        Assert.Equal({"sw1 - 127.0.0.1", "sw2 - 127.0.0.2"}, form.lstHosts.Items.Cast(Of String)())
        form.lstHosts.SelectedIndex = 1
        ' Index 1 is the second host, so the boxes must hold its HostsXml values.
        Assert.Equal({"127.0.0.2", "2202", "user2", "pw2", "en2"},
                     {form.txtHost.Text, form.txtPort.Text, form.txtUsername.Text, form.txtPassword.Text, form.txtEnablePW.Text})
    End Sub

    <Fact>
    Public Sub TrialLimitListsFiveHosts()
        Dim form As Global.CiscoGUI.Form1 = Start(HostsXml(6))
        ' Six hosts are written but only five may be listed, and the console must carry the trial
        ' message.
        Assert.Equal(5, form.lstHosts.Items.Count)
        Assert.Equal("Max number of devices allowed. Must purchase full version to add more.", form.rtbRedirectConsole.Text)
    End Sub

    <Fact>
    Public Sub SavedValuesFillTheBoxesOfTheNextForm()
        Dim form As Global.CiscoGUI.Form1 = Start(HostsXml(1))
        form.lstHosts.SelectedIndex = 0
        form.txtUsername.Text = "admin"
        form.btnSave.PerformClick()
        Assert.NotEqual("pw1", Global.CiscoGUI.My.Settings.password)
        Assert.NotEqual("en1", Global.CiscoGUI.My.Settings.enablePW)
        form.Close()
        ' An empty hosts file leaves no host to pick, so the values on the new form can only come
        ' from the saved settings.
        form = Start(HostsXml(0))
        Assert.Equal({"127.0.0.1", "2201", "admin", "pw1", "en1"},
                     {form.txtHost.Text, form.txtPort.Text, form.txtUsername.Text, form.txtPassword.Text, form.txtEnablePW.Text})
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheConsole()
        ' Six hosts make sure the console holds the trial message before Clear is pressed.
        Dim form As Global.CiscoGUI.Form1 = Start(HostsXml(6))
        form.btnClear.PerformClick()
        Assert.Equal("", form.rtbRedirectConsole.Text)
    End Sub

    <Fact>
    Public Sub ShowButtonsShowTheSwitchRepliesWhileStatusIsBusy()
        Dim form As Global.CiscoGUI.Form1 = StartOn("switch")
        Dim states As New List(Of String)
        ' Every status change is recorded, so the Busy and Idle order across all six commands can
        ' be checked at the end.
        AddHandler form.lblStatus.TextChanged, Sub() states.Add(form.lblStatus.Text)
        Dim replies As New Dictionary(Of Button, String) From {
            {form.btnVersion, "show version\s+Switch command-line stand-in[^\n]*\s+Hostname: switch1\s+6 ports"},
            {form.btnShowInt, "GigabitEthernet0/3\s+Printer\s+disabled\s+1\s"},
            {form.btnShowIntDesc, "GigabitEthernet0/3\s+admin down\s+Printer"},
            {form.btnShowMAC, "10\s+0200\.0000\.0001\s+DYNAMIC\s+GigabitEthernet0/1"},
            {form.btnShowRunning, "enable password enablepass[\s\S]*interface GigabitEthernet0/1\s+description Uplink"},
            {form.btnVlan, "10\s+USERS\s+active\s+GigabitEthernet0/1\s"}}
        For Each reply As KeyValuePair(Of Button, String) In replies
            ' Clearing first means each pattern can only match text from its own button.
            form.btnClear.PerformClick()
            reply.Key.PerformClick()
            Assert.Matches(reply.Value, form.rtbRedirectConsole.Text)
        Next
        ' This expects exactly Busy then Idle for each button, twelve entries in all, and the Idle
        ' text ends with a space.
        Assert.Equal(Enumerable.Repeat({"Status: Busy", "Status: Idle "}, 6).SelectMany(Function(pair) pair), states)
    End Sub

    <Fact>
    Public Sub ConnectListsTheServersRoot()
        Dim form As Global.CiscoGUI.Form1 = StartOn("server")
        form.btnConnect.PerformClick()
        ' The lookaheads require etc and usr anywhere after the ls prompt, in either order.
        Assert.Matches(":/\$ ls\s(?=[\s\S]*\betc\b)(?=[\s\S]*\busr\b)", form.rtbRedirectConsole.Text)
    End Sub

    <Fact>
    Public Sub ErrorsShowInTheConsoleAndStatusGoesBackToIdle()
        Dim form As Global.CiscoGUI.Form1 = StartOn("switch")
        ' Each tuple gives the box to spoil, the bad value and the text expected in the console.
        For Each failure In {(form.txtPassword, "wrong", "Permission denied"), (form.txtPort, "1", "Connection refused"),
                             (form.txtPort, "", "Conversion from string"), (form.txtEnablePW, "wrong", "% Access denied")}
            Dim right As String = failure.Item1.Text
            failure.Item1.Text = failure.Item2
            form.btnClear.PerformClick()
            form.btnVersion.PerformClick()
            ' The right value goes back before the checks, so a failed case does not spoil the
            ' next one.
            failure.Item1.Text = right
            Assert.Contains(failure.Item3, form.rtbRedirectConsole.Text)
            Assert.Equal("Status: Idle ", form.lblStatus.Text)
        Next
    End Sub

    <Fact>
    Public Sub InterfaceConfigChangesWhatTheShowsReply()
        Dim form As Global.CiscoGUI.Form1 = StartOn("switch")
        form.btnIntConfig.PerformClick()
        Dim config As Global.CiscoGUI.Form2 = Global.CiscoGUI.My.MyProject.Forms.Form2
        config.txtInterface.Text = "GigabitEthernet0/5"
        ' The blank middle line tests Form2's skipping of empty lines.
        config.txtConfig.Text = "description Lab PC" & vbNewLine & vbNewLine & "switchport access vlan 20"
        config.btnApply.PerformClick()
        form.btnShowIntDesc.PerformClick()
        Assert.Matches("GigabitEthernet0/5\s+up\s+Lab PC", form.rtbRedirectConsole.Text)
        form.btnVlan.PerformClick()
        ' Port GigabitEthernet0/5 must now follow GigabitEthernet0/2 in vlan 20's port list.
        Assert.Matches("20\s+VOICE\s+active\s+GigabitEthernet0/2,GigabitEthernet0/5", form.rtbRedirectConsole.Text)

        config.txtInterface.Text = "GigabitEthernet9/9"
        config.txtConfig.Text = ""
        ' With no config lines Form2 still sends configure terminal and the interface line, and
        ' the unknown interface must draw the switch's invalid input error.
        config.btnApply.PerformClick()
        Assert.Contains("% Invalid input detected", config.rtbOutput.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheTitleAndVersion()
        Dim form As Global.CiscoGUI.Form1 = Start(HostsXml(1))
        form.btnAbout.PerformClick()
        Dim about As Global.CiscoGUI.About = Global.CiscoGUI.My.MyProject.Forms.About
        Assert.True(about.Visible)
        Assert.Equal({"CiscoGUI", "Version 1.0.0.0"}, {about.lblTitle.Text, about.lblVersion.Text})
    End Sub
End Class
