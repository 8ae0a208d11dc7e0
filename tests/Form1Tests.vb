Imports System.Windows.Forms
Imports Xunit

' Drives the real Form1 against the stand-in library in stubs/, as a user does.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets a fresh form, shown here and
    ''' disposed after, and an open port never carries over into the next test.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' Show raises the form's Load event, so whatever the form fills at start is in place
        ' before a test reads its controls.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' The search goes into nested containers such as the group boxes. An unknown name makes
        ' the empty array's (0) throw, and a control of another type makes the cast throw.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' The form keeps the library's NUL-filled buffers in its texts.
    Private Function Shown(name As String) As String
        ' Only trailing NULs go, so "Success" followed by NULs compares equal to "Success".
        Return Find(Of Control)(name).Text.TrimEnd(ChrW(0))
    End Function

    Private Sub Choose(port As String)
        Dim combo = Find(Of ComboBox)("ComboBox_Port")
        For i = 0 To combo.Items.Count - 1
            ' Matching on the number plus a space lets "1" pick "1 COM1" but not "100 USB HID
            ' Device". There is no exit, so the last match wins, and no match leaves the selection
            ' as it was.
            If combo.Items(i).ToString().StartsWith(port & " ") Then combo.SelectedIndex = i
        Next
    End Sub

    Private Sub Click(name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    Private Function Execute(data As String) As String
        ' Other fields, such as TextBox_Addr, are sent with whatever they already hold.
        Find(Of TextBox)("TextBox_Data").Text = data
        Click("Button_ExecuteCmd")
        Return Shown("TextBox_Result")
    End Function

    <Fact>
    Public Sub StartShowsVersionPortsAndBaudRate()
        Assert.Equal("1.0.0 (stand-in)", Shown("TextBox_Version"))
        Assert.Equal(4, Find(Of ComboBox)("ComboBox_Port").Items.Count)
        Assert.Equal("9600", Find(Of ComboBox)("ComboBox_Baudrate").SelectedItem)
    End Sub

    <Fact>
    Public Sub RefreshListsSerialPortsThenUsbHid()
        Dim combo = Find(Of ComboBox)("ComboBox_Port")
        combo.Items.Clear()
        Click("Button_Refresh")
        ' Items carry the same NUL padding, so each is trimmed before comparing.
        Dim items = combo.Items.Cast(Of String)().Select(Function(s) s.TrimEnd(ChrW(0)))
        Assert.Equal({"1 COM1", "2 COM2", "3 COM3", "100 USB HID Device"}, items)
        Assert.Equal(0, combo.SelectedIndex)
    End Sub

    <Fact>
    Public Sub OpenUsesReportModeForHidAndBaudRateForSerial()
        ' Picking the HID entry enables the API group. Picking a serial port at 78 disables it
        ' again.
        Choose("100")
        Assert.True(Find(Of GroupBox)("GroupBox_API").Enabled)
        Find(Of RadioButton)("RadioButton_Interrupt").Checked = True
        Click("Button_Open")
        Assert.Equal("Success", Shown("TextBox_Result"))
        ' Only the interrupt mode takes more than 59 bytes.
        Assert.Equal("Success", Execute(New String("A"c, 120)))
        Click("Button_Close")

        Find(Of RadioButton)("RadioButton_Set_Get_Resport").Checked = True
        Click("Button_Open")
        Assert.Equal("Invalid data length", Execute(New String("A"c, 120)))
        Click("Button_Close")

        Choose("2")
        Assert.False(Find(Of GroupBox)("GroupBox_API").Enabled)
        ' With no baud rate selected, Open reports an error in Result instead of throwing.
        Find(Of ComboBox)("ComboBox_Baudrate").SelectedIndex = -1
        Click("Button_Open")
        Assert.Equal("Invalid baud rate", Shown("TextBox_Result"))
        Find(Of ComboBox)("ComboBox_Baudrate").SelectedItem = "115200"
        Click("Button_Open")
        Assert.Equal("Success", Shown("TextBox_Result"))
        ' A second Open without Close is refused, so the open state lasts between clicks.
        Click("Button_Open")
        Assert.Equal("Port is already open", Shown("TextBox_Result"))
        Click("Button_Close")
    End Sub

    <Fact>
    Public Sub CloseClosesTheOpenPort()
        ' Opens the first listed port at the default 9600.
        Click("Button_Open")
        Click("Button_Close")
        Assert.Equal("Success", Shown("TextBox_Result"))
        Click("Button_Close")
        Assert.Equal("Port is not open", Shown("TextBox_Result"))
    End Sub

    <Fact>
    Public Sub ExecuteCmdShowsReplyAsHexBytes()
        Click("Button_Open")
        Assert.Equal("Success", Execute("01 a2,FF 3"))
        ' Each reply byte is shown as two upper-case hex digits followed by a space.
        Assert.Equal("01 A2 FF ", Shown("TextBox_Resp"))
        ' A field that doesn't parse is shown in Result, not thrown.
        Find(Of TextBox)("TextBox_Addr").Text = "G1"
        ' "G1" is not hex. The test checks only that Result is not "Success".
        Assert.NotEqual("Success", Execute("01"))
        Click("Button_Close")
    End Sub

    <Fact>
    Public Sub ExecuteCmdOnClosedPortShowsLibraryError()
        Click("Button_Open")
        Click("Button_Close")
        Assert.Equal("Port is not open", Execute("01"))
        ' A failed command leaves the response box empty.
        Assert.Equal("", Shown("TextBox_Resp"))
    End Sub

    <Fact>
    Public Sub OpenWithEmptyListChangesNothing()
        Find(Of ComboBox)("ComboBox_Port").Items.Clear()
        Click("Button_Open")
        Assert.Equal("", Shown("TextBox_Result"))
    End Sub
End Class
