' A Windows Forms window drives a native serial/HID library. On load it shows the library version
' and fills the port list. The user then opens the chosen port, sends a command with a hex
' payload, reads the hex reply and closes the port. Each native result code is turned into text by
' the error-string function and shown in the result box. The port number parsed at Open is stored
' in a field that Close and ExecuteCmd reuse, so Open has to run first.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Globalization
Public Class Form1
    ''' <summary>
    ''' The native functions write into caller-supplied arrays, which act as out parameters; only
    ''' element 0 of the integer arrays is read.
    ''' </summary>
    Private Declare Ansi Function BRIBEVIK_GetVersion Lib "CyneRa.dll" (ByVal strName() As Byte) As Integer
    Private Declare Ansi Function BRIBEVIK_GetPortList Lib "CyneRa.dll" (ByVal numOfCom() As Integer, ByVal numOfUsbHid() As Integer) As Integer

    Private Declare Ansi Function BRIBEVIK_GetPortAttributes Lib "CyneRa.dll" (ByVal idx As Integer, ByVal portNum() As Integer, ByVal friendName() As Byte) As Integer

    Private Declare Ansi Function BRIBEVIK_OpenPort Lib "CyneRa.dll" (ByVal nPort As Integer, ByVal nbaud As Integer) As Integer

    Private Declare Ansi Function BRIBEVIK_ClosePort Lib "CyneRa.dll" (ByVal nPort As Integer) As Integer
    Private Declare Ansi Function BRIBEVIK_ExecuteCmd Lib "CyneRa.dll" (ByVal nPort As Integer, ByVal Addr As Int16, ByVal Cmd As Byte, ByVal Data As Byte(), ByVal DataLen As Integer(), ByVal TimeOut As Integer) As Integer

    Private Declare Ansi Function BRIBEVIK_ErrorString Lib "CyneRa.dll" (ByVal err_no As Integer, ByVal errmsg() As Byte) As Integer

    ''' <summary>
    ''' Stays 0 until Open parses it from the selected list entry.
    ''' </summary>
    Private nPort As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg(128) As Byte
        BRIBEVIK_GetVersion(msg)
        ' The whole 129-byte buffer is decoded, so unused trailing bytes stay in the displayed
        ' text.
        TextBox_Version.Text = System.Text.Encoding.UTF8.GetString(msg)
        Button_Refresh_Click(sender, e)
        ' Called directly because selecting nothing in an empty list raises no change event, and
        ' the API group state still has to be set.
        ComboBox_Port_SelectedIndexChanged(sender, e)
        If ComboBox_Baudrate.Items.Count > 0 Then
            ComboBox_Baudrate.SelectedIndex = 0
        Else
            ComboBox_Baudrate.SelectedIndex = -1
        End If
    End Sub

    Private Sub Button_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Refresh.Click
        Dim numOfCom(1) As Integer
        Dim numOfUsbHid(1) As Integer
        Dim i As Integer
        Dim portNum(1) As Integer
        Dim friendName(128) As Byte
        ComboBox_Port.Items.Clear()
        BRIBEVIK_GetPortList(numOfCom, numOfUsbHid)
        ' COM ports are queried by index from 0, and USB HID entries by index 100 plus their
        ' position.
        For i = 0 To numOfCom(0) - 1
            BRIBEVIK_GetPortAttributes(i, portNum, friendName)
            ' Each entry is the port number, a space, then the friendly name; the Open and
            ' selection handlers split on the first space.
            ComboBox_Port.Items.Add(Trim(portNum(0)) & " " & System.Text.Encoding.UTF8.GetString(friendName))
        Next
        For i = 0 To numOfUsbHid(0) - 1
            BRIBEVIK_GetPortAttributes(100 + i, portNum, friendName)
            ComboBox_Port.Items.Add(Trim(portNum(0)) & " " & System.Text.Encoding.UTF8.GetString(friendName))
        Next
        If ComboBox_Port.Items.Count > 0 Then
            ComboBox_Port.SelectedIndex = 0
        Else
            ComboBox_Port.SelectedIndex = -1
        End If
    End Sub

    Private Sub Button_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Open.Click
        Dim str As String
        Dim idx As Integer
        Dim nbaud As Integer
        Dim ret As Integer
        Dim msg(128) As Byte
        str = ComboBox_Port.SelectedItem
        If IsNothing(str) Then
            Exit Sub
        End If
        idx = str.IndexOf(" ")
        ' The text before the first space is implicitly converted to an integer, so the entry must
        ' contain a space.
        nPort = str.Substring(0, idx)
        ' While the API group is enabled, the baud argument carries a mode value instead of a
        ' rate: the fixed constant if the radio button is checked, otherwise 0.
        If GroupBox_API.Enabled = True Then
            If RadioButton_Set_Get_Resport.Checked = True Then
                nbaud = &H20220529
            Else
                nbaud = 0
            End If
        Else
            nbaud = ComboBox_Baudrate.SelectedItem
        End If
        ret = BRIBEVIK_OpenPort(nPort, nbaud)
        BRIBEVIK_ErrorString(ret, msg)
        TextBox_Result.Text = System.Text.Encoding.UTF8.GetString(msg)
    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Dim ret As Integer
        Dim msg(128) As Byte
        ret = BRIBEVIK_ClosePort(nPort)
        BRIBEVIK_ErrorString(ret, msg)
        TextBox_Result.Text = System.Text.Encoding.UTF8.GetString(msg)
    End Sub

    Private Sub Button_ExecuteCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ExecuteCmd.Click
        Dim i As Integer
        Dim ret As Integer
        Dim msg(128) As Byte
        Dim Addr As Int16
        Dim Cmd As Byte
        Dim TimeOut As Integer
        Dim Data(512) As Byte
        Dim DataLen(1) As Integer
        Dim m As Match
        Try
            ' Address and command are parsed as hex (for example "1A" gives 26), and the timeout
            ' as decimal text. A parse error or an out-of-range value, such as a command above FF,
            ' is shown and stops the send.
            Addr = Convert.ToInt32(TextBox_Addr.Text, 16)
            Cmd = Convert.ToInt32(TextBox_Cmd.Text, 16)
            TimeOut = TextBox_TimeOut.Text
        Catch ex As Exception
            TextBox_Result.Text = ex.Message
            Exit Sub
        End Try
        i = 0
        ' Each pair of hex digits becomes one byte and other characters are skipped; "01 a2,FF"
        ' gives 01 A2 FF with length 3, and "ABC" yields only AB. The buffer grows past 513 bytes
        ' one element at a time.
        For Each m In Regex.Matches(TextBox_Data.Text, "(?i)[\da-f]{2}")
            If i > UBound(Data) Then ReDim Preserve Data(i)
            Data(i) = Byte.Parse(m.Value, NumberStyles.HexNumber)
            i = i + 1
        Next
        DataLen(0) = i
        ' After the call, Data and DataLen are read back as the response bytes and their count.
        ret = BRIBEVIK_ExecuteCmd(nPort, Addr, Cmd, Data, DataLen, TimeOut)
        BRIBEVIK_ErrorString(ret, msg)
        TextBox_Result.Text = System.Text.Encoding.UTF8.GetString(msg)
        TextBox_Resp.Text = ""
        For i = 0 To DataLen(0) - 1
            ' Each byte is printed as two uppercase hex digits and a space, so 10 becomes "0A ".
            TextBox_Resp.Text = TextBox_Resp.Text & Microsoft.VisualBasic.Right("0" & Hex(Data(i)), 2)
            TextBox_Resp.Text = TextBox_Resp.Text & " "
        Next
    End Sub

    Private Sub ComboBox_Port_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Port.SelectedIndexChanged
        Dim str As String
        Dim N As Integer
        Dim idx As Integer
        str = ComboBox_Port.SelectedItem
        If IsNothing(str) Then
            GroupBox_API.Enabled = False
        Else
            idx = str.IndexOf(" ")
            N = str.Substring(0, idx)
            ' Port numbers of 100 or more enable the API options, and an empty selection disables
            ' them.
            If N >= 100 Then
                GroupBox_API.Enabled = True
            Else
                GroupBox_API.Enabled = False
            End If
        End If
    End Sub
End Class
