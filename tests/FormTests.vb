Imports System.Reflection
Imports System.Windows.Forms
Imports WindowsApplication1
Imports Xunit

' Each test drives frmMain as the program makes it: a new form, shown, its controls found by name.
Public Class FormTests

    ''' <summary>
    ''' Showing the form runs it as a user meets it; each caller must close it.
    ''' </summary>
    Private Shared Function Shown() As frmMain
        Dim f As New frmMain()
        f.Show()
        Return f
    End Function

    ' An AX.25 address: six characters padded with spaces, each doubled, then the SSID byte.
    Private Shared Function Address(callsign As String, ssidByte As Integer) As String
        ' Doubling puts each character in the upper seven bits: 'A' (65) becomes 130, hex 82, and
        ' the padding space 32 becomes hex 40.
        Dim s As String = ""
        For Each c As Char In callsign.PadRight(6)
            s &= Chr(Asc(c) * 2)
        Next
        Return s & Chr(ssidByte)
    End Function

    ''' <summary>
    ''' Goes through the button's own handler, so results are read back from the controls.
    ''' </summary>
    Private Shared Sub Analyze(f As frmMain, frame As String)
        f.Controls("txtRawKiss").Text = frame
        CType(f.Controls("cmdAnalyze"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub AnalyzeFillsEveryOutput()
        Dim f = Shown()
        ' Between the 192 delimiters: destination, source, two digipeaters, control 3, PID 240,
        ' payload; WIDE1's SSID byte has its top bit set, shown as an asterisk.
        Analyze(f, Chr(192) & Address("APRS", &H60) & Address("N0CALL", &H62) & Address("WIDE1", &HE2) &
                Address("WIDE2", &H65) & Chr(3) & Chr(240) & "hello world" & Chr(192))
        Assert.Equal("N0CALL-1>APRS,WIDE1-1*,WIDE2-2:hello world", f.Controls("txtConvertedPacket").Text)
        ' 2 delimiters + 4 addresses of 7 + control and PID + 11 payload bytes = 43, one analysis
        ' entry each.
        Assert.Equal("43", f.Controls("txtPacketLen").Text)
        Assert.Equal("C0 82 A0 A4 A6 40 40 60 9C 60 86 82 98 98 62 AE 92 88 8A 62 40 E2 AE 92 88 8A 64 40 65 3 F0 " &
                     "68 65 6C 6C 6F 20 77 6F 72 6C 64 C0", f.Controls("txtHex").Text)
        Assert.StartsWith("192  130  160  164  166  64", f.Controls("txtAsciiRawValue").Text)
        ' Shifted values halve the raw ones: 192 gives 96, a backtick, and 130 gives 65, 'A'.
        Assert.StartsWith("96  65  80  82  83  32", f.Controls("txtAsciiShiftedValue").Text)
        Assert.StartsWith("`APRS  0N0CALL1", f.Controls("txtAsciiShiftedString").Text)
        Assert.Equal(43, CType(f.Controls("lstAnalyze"), ListBox).Items.Count)
        Assert.Equal({"SOURCE CALLSIGN: " & vbTab & "N0CALL", "SOURCE SSID: " & vbTab & vbTab & "-1",
                      "DESTINATION CALLSIGN: " & vbTab & "APRS", "DESTINATION SSID: " & vbTab,
                      "DIGIPEATER 1: " & vbTab & vbTab & "WIDE1-1", "DIGIPEATER 2: " & vbTab & vbTab & "WIDE2-2",
                      "PAYLOAD: " & vbTab & vbTab & "hello world"},
                     CType(f.Controls("lstBreakdown"), ListBox).Items.Cast(Of String)())
        f.Close()
    End Sub

    <Fact>
    Public Sub InputChecksShowAMessageAndChangeNothing()
        Dim f = Shown()
        ' Sentinels that any write by a rejected frame would change.
        f.Controls("txtPacketLen").Text = "before"
        CType(f.Controls("lstBreakdown"), ListBox).Items.Add("before")
        Dim boxesClosed = 0
        ' The timer ticks while the modal message boxes block PerformClick, closing every other
        ' open form and counting it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToList()
                                        box.Close()
                                        boxesClosed += 1
                                    Next
                                End Sub
        closer.Start()
        ' Empty, short and plain-text input, and a frame with 240 where control byte 3 belongs,
        ' each expect one message.
        For Each frame In {"", "123456", "ABCDEFGHIJ", "hello this is plain text",
                           Chr(192) & Address("APRS", &H60) & Address("N0CALL", &H62) & Chr(240) & Chr(240) & "hi"}
            Analyze(f, frame)
        Next
        closer.Stop()
        Assert.Equal(5, boxesClosed)
        Assert.Equal("before", f.Controls("txtPacketLen").Text)
        Assert.Equal({"before"}, CType(f.Controls("lstBreakdown"), ListBox).Items.Cast(Of String)())
        f.Close()
    End Sub

    <Fact>
    Public Sub ExitButtonAndMenuCloseTheForm()
        Dim f = Shown()
        CType(f.Controls("cmdExit"), Button).PerformClick()
        Assert.True(f.IsDisposed)
        f = Shown()
        ' Menu items are not in Controls, so the exit item is found through the strip's Items and
        ' DropDownItems.
        Dim program = CType(CType(f.Controls("MenuStrip1"), MenuStrip).Items("ProgramToolStripMenuItem"), ToolStripMenuItem)
        program.DropDownItems("ExitToolStripMenuItem").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub StartMakesFrmMainTheMainForm()
        ' The type and OnCreateMainForm are not public, hence NonPublic flags and a non-public
        ' constructor.
        Dim appType = GetType(frmMain).Assembly.GetType("WindowsApplication1.My.MyApplication")
        Dim app = Activator.CreateInstance(appType, True)
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        appType.GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Assert.IsType(Of frmMain)(appType.GetProperty("MainForm", flags).GetValue(app))
    End Sub

    <Fact>
    Public Sub BranchesTheJobsLeaveOut()
        Dim f = Shown()
        ' Destination byte 240 shifts to 120, low four bits SSID 8; source byte 99 has its low bit
        ' set, ending the addresses before any digipeater.
        Analyze(f, Chr(192) & Address("APRS", &HF0) & Address("N0CALL", &H63) & Chr(3) & Chr(240) & "hi")
        Assert.Equal("N0CALL-1>APRS-8:hi", f.Controls("txtConvertedPacket").Text)
        ' Without its KISS byte the digipeater entry is cut short and is dropped.
        Analyze(f, Address("APRS", &H60) & Address("N0CALL", &H62) & Address("WIDE1", &HE3) & Chr(3) & Chr(240) & "hi")
        Assert.EndsWith(":hi", f.Controls("txtConvertedPacket").Text)
        ' Each hex digit becomes four bits, NO MATCH for one it cannot map; one digit alone
        ' expects NO MATCH for the missing second.
        Assert.Equal("NO MATCH0000", f.Hex2Bin("G0"))
        Assert.Equal("0101NO MATCH", f.Hex2Bin("5"))
        f.Close()
    End Sub
End Class
