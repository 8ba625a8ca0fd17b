Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Drives Form1 as a user does; the instrument on 127.0.0.1:5025 is the stand-in from stubs/.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own form, shown in the
    ''' constructor and closed in Dispose.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' Stays Nothing unless StartStandIn ran, so Dispose kills only a process that this test
    ''' started.
    ''' </summary>
    Private standIn As Process

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        If standIn IsNot Nothing Then
            standIn.Kill()
            ' Waiting for exit after Kill lets the process end and free port 5025 before the next
            ' test binds it.
            standIn.WaitForExit()
        End If
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' The True flag searches nested containers too; a name that matches no control makes index
        ' 0 throw.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Sub TypeAndEnter(ByVal name As String, ByVal text As String)
        Dim box As TextBox = Find(Of TextBox)(name)
        box.Text = text
        ' OnKeyDown is protected, so reflection calls it to raise KeyDown with Return, as a user
        ' pressing Enter would; a plain Text change does not rebuild the resource, as the next
        ' test shows.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {New KeyEventArgs(Keys.Return)})
    End Sub

    ' Clicks the button and answers the confirm box that it opens.
    Private Sub ClickAndAnswer(ByVal name As String, ByVal answer As DialogResult)
        ' This timer ticks on the UI thread, and the confirm box's modal loop keeps pumping
        ' messages while PerformClick blocks, so the tick can run. The first open form other than
        ' the test's form gets the answer, which closes it.
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If open IsNot form Then
                                           open.DialogResult = answer
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Find(Of Button)(name).PerformClick()
        ' PerformClick returns only once the box has closed; if no box opened, the timer is
        ' disposed before it ever ticks.
        timer.Dispose()
    End Sub

    Private Sub StartStandIn(ByVal options As String)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SGStandIn.exe")
        standIn = Process.Start(New ProcessStartInfo("mono", """" & exe & """ SG4222 BD194200001 " & options) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        standIn.StandardOutput.ReadLine() ' it says that it listens
    End Sub

    <Fact>
    Public Sub StartFillsTheResourceFromTheDefaults()
        Assert.Equal("USB0::0X07EA::0X0303::BD194200001", Find(Of TextBox)("VisaResource").Text)
        Assert.True(Find(Of TextBox)("SerialNo").Visible)
        Assert.False(Find(Of TextBox)("SGIPAddress").Visible)
    End Sub

    <Fact>
    Public Sub ModelAndInterfaceRebuildTheResource()
        Dim resource As TextBox = Find(Of TextBox)("VisaResource")
        Find(Of RadioButton)("SG4262Radio").Checked = True
        Assert.Equal("USB0::0X07EA::0X0304::BD194200001", resource.Text)
        Find(Of TextBox)("SerialNo").Text = "XY1"
        Assert.Equal("USB0::0X07EA::0X0304::BD194200001", resource.Text)
        TypeAndEnter("SerialNo", "XY2")
        Assert.Equal("USB0::0X07EA::0X0304::XY2", resource.Text)
        Find(Of RadioButton)("TCPIpRadio").Checked = True
        Assert.False(Find(Of TextBox)("SerialNo").Visible)
        Assert.True(Find(Of TextBox)("SGIPAddress").Visible)
        TypeAndEnter("SGIPAddress", "127.0.0.1")
        Assert.Equal("TCPIP0::127.0.0.1", resource.Text)
    End Sub

    <Fact>
    Public Sub GPTrimStopsAtTheFirstLineEndAndDropsNul()
        Dim reply As String = "A" & vbNullChar & "B,1" & vbCr & vbLf & "C"
        ' The cut comes at the first CR or LF and the NUL is removed: "A", NUL, "B,1", CR, LF, "C"
        ' gives "AB,1".
        Assert.Equal("AB,1", form.GPTrim(reply))
        ' GPTrim returns a new string and leaves its argument as it was.
        Assert.Equal("A" & vbNullChar & "B,1" & vbCr & vbLf & "C", reply)
        Assert.Equal("X", form.GPTrim("X" & vbLf & "Y" & vbCr))
        Assert.Equal("", form.GPTrim(vbCr & "Z"))
    End Sub

    <Theory>
    <InlineData("OFFICAL", True)>
    <InlineData("OFFICAL,EXT", False)>
    Public Sub IdnShowsTheReplyAndTicks16MOnlyForOffical(ByVal options As String, ByVal ticked As Boolean)
        StartStandIn(options)
        Find(Of RadioButton)("TCPIpRadio").Checked = True
        TypeAndEnter("SGIPAddress", "127.0.0.1")
        ' The box starts in the opposite state, so the assertion shows that connecting set it.
        Find(Of CheckBox)("MemoryopCheck").Checked = Not ticked
        ClickAndAnswer("ConnectToSG", DialogResult.Yes)
        Assert.Equal("SG STAND-IN,SG4222,BD194200001,0.00", Find(Of TextBox)("SGIdnQuery").Text)
        Assert.Equal(ticked, Find(Of CheckBox)("MemoryopCheck").Checked)
    End Sub

    <Fact>
    Public Sub SettingLeavesTheReplyEmptyAndAQueryReadsItBack()
        StartStandIn("OFFICAL")
        Dim reply As TextBox = Find(Of TextBox)("SGIdnQuery")
        reply.Text = "old"
        Find(Of TextBox)("SendCommand").Text = ":SOUR1:APPL:SIN 500,2.5,1,90"
        ClickAndAnswer("SetButton", DialogResult.Yes)
        Assert.Equal("", reply.Text)
        Find(Of TextBox)("SendCommand").Text = ":SOUR1:APPL:SIN?"
        ClickAndAnswer("SetButton", DialogResult.Yes)
        Assert.Equal("500,2.5,1,90", reply.Text)
    End Sub

    <Fact>
    Public Sub AnsweringNoSendsNothing()
        ' Holding port 5025 with a bare listener means any connection attempt would show up as
        ' pending.
        Dim listener As New TcpListener(IPAddress.Loopback, 5025)
        listener.Start()
        Try
            ClickAndAnswer("ConnectToSG", DialogResult.No)
            ClickAndAnswer("SetButton", DialogResult.No)
            Assert.False(listener.Pending())
            Assert.Equal("", Find(Of TextBox)("SGIdnQuery").Text)
        Finally
            listener.Stop()
        End Try
    End Sub
End Class
