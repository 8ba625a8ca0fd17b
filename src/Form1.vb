' Builds a VISA resource address from USB or TCP/IP settings, then opens that instrument session,
' sends a command and shows the reply. MakeVisaResource keeps the VisaResource text box in step
' with the radio buttons and address fields. Both click handlers read that box, append "::INSTR",
' ask the user to confirm, open a session, call GetQResp42 and close the session. GetQResp42
' writes one line and, for queries, reads the reply and cleans it with GPTrim. No session is kept
' between clicks.
Option Explicit On
Imports Ivi.Visa.Interop
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Running at load fills VisaResource and sets which input box is visible before any button
        ' is clicked.
        Call MakeVisaResource()
    End Sub

    Private Sub ConnectToSG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToSG.Click
        Dim [Optional] As String
        Dim rm As Ivi.Visa.Interop.ResourceManager = New Ivi.Visa.Interop.ResourceManagerClass()
        Dim SG42 As IMessage
        Dim SGId As String
        SGId = VisaResource.Text & "::INSTR"
        If MsgBox("SG ID＝<" & SGId & ">" & vbLf & "で合っていますか?" & vbLf & "SGの<UTILITY:IOｺﾝﾌｨｸﾞ>で確認して下さい!", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then Exit Sub
        ' Open sits before the Try, so the Finally block's Close only runs once a session exists.
        ' 2000 is the timeout in milliseconds, and NO_LOCK opens the session without a lock.
        SG42 = rm.Open(SGId, AccessMode.NO_LOCK, 2000, "") '2000 timeout(ms)
        Try
            SG42.SendEndEnabled = True
            SGIdnQuery.Text = GetQResp42(SG42, "*IDN?")
            ' オプション情報の取得
            [Optional] = GetQResp42(SG42, "*OPT?")
            ' The comparison is exact and case-sensitive: any other reply, including an empty one,
            ' clears the check box.
            If [Optional] = "OFFICAL" Then
                MemoryopCheck.Checked = True
            Else
                MemoryopCheck.Checked = False
            End If
        Finally
            SG42.Close()
        End Try
    End Sub

    Private Sub SetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetButton.Click
        Dim rm As Ivi.Visa.Interop.ResourceManager = New Ivi.Visa.Interop.ResourceManagerClass()
        Dim SG42 As IMessage
        Dim SGId As String
        SGId = VisaResource.Text & "::INSTR"
        If MsgBox("SG ID＝<" & SGId & ">" & vbLf & "で合っていますか?" & vbLf & "SGの<UTILITY:IOｺﾝﾌｨｸﾞ>で確認して下さい!", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.No Then Exit Sub
        SG42 = rm.Open(SGId, AccessMode.NO_LOCK, 2000, "") '2000 timeout(ms)
        Try
            SG42.SendEndEnabled = True
            ' A command without "?" returns "", which clears the reply box.
            SGIdnQuery.Text = GetQResp42(SG42, SendCommand.Text)
        Finally
            SG42.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sends the command terminated by LF. A read happens only when "?" appears anywhere in the
    ''' command, and it takes at most 256 characters. Otherwise the result is "".
    ''' </summary>
    Public Function GetQResp42(ByVal SG42 As IMessage, ByVal command As String) As String
        Dim resp As String = ""
        SG42.WriteString(command & vbLf)
        If InStr(command, "?") > 0 Then
            ' if command is query, then read the return string and trim
            Dim rbuf As String
            rbuf = SG42.ReadString(256)
            resp = GPTrim(rbuf)
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Keeps the characters before the first CR or LF and drops NUL characters. For example, "AB"
    ''' &amp; Chr(0) &amp; "C" &amp; vbCr &amp; vbLf gives "ABC". The ByRef argument is only read,
    ''' never changed.
    ''' </summary>
    Public Function GPTrim(ByRef rbuf As String) As String
        Dim ix, length As Integer
        Dim c As Integer
        Dim trimmed As String
        length = Len(rbuf)
        trimmed = ""
        For ix = 1 To length
            Dim chr As String
            chr = Mid(rbuf, ix, 1)
            c = Asc(chr)
            If c = 10 Or c = 13 Then
                Exit For
            End If
            If c <> 0 Then
                trimmed = trimmed + chr
            End If
        Next ix
        GPTrim = trimmed
    End Function
    ''' <summary>
    ''' Hides both inputs, then shows only the one for the chosen transport. If neither transport
    ''' radio is checked, VisaResource keeps its previous text. The two USB addresses differ only in
    ''' the middle field, chosen by SG4222Radio.
    ''' </summary>
    Private Sub MakeVisaResource()
        SGIPAddress.Visible = False
        SerialNo.Visible = False
        If USBRadio.Checked = True Then
            SerialNo.Visible = True
            If SG4222Radio.Checked = True Then
                VisaResource.Text = "USB0::0X07EA::0X0303::" + SerialNo.Text
            Else
                VisaResource.Text = "USB0::0X07EA::0X0304::" + SerialNo.Text
            End If
        Else
            If TCPIpRadio.Checked = True Then
                SGIPAddress.Visible = True
                VisaResource.Text = "TCPIP0::" + SGIPAddress.Text
            End If
        End If
    End Sub

    Private Sub SG4222Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SG4222Radio.CheckedChanged
        Call MakeVisaResource()
    End Sub

    Private Sub SG4262Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SG4262Radio.CheckedChanged
        Call MakeVisaResource()
    End Sub
    Private Sub TCPIpRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCPIpRadio.CheckedChanged
        Call MakeVisaResource()
    End Sub

    Private Sub USBRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USBRadio.CheckedChanged
        Call MakeVisaResource()
    End Sub
    Private Sub SerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SerialNo.KeyDown
        ' Typing alone does not rebuild the address; only pressing Enter or changing a radio
        ' button does.
        If e.KeyCode = Windows.Forms.Keys.Return Then Call MakeVisaResource()
    End Sub

    Private Sub SGIPAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SGIPAddress.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Then Call MakeVisaResource()
    End Sub
End Class
