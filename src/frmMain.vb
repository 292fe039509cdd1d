Public Class frmMain
    'THIS IS THE CODE TO ANALYZE AN AX.25 FRAME CONTAINED IN A STRING VARIABLE
    Private Sub cmdAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyze.Click
        Dim x As Integer
        Dim AsciiVal As Integer
        Dim AsciiShiftedVal As Integer
        Dim AsciiRawValues As String = "" 'This string will hold the ASCII raw values
        Dim AsciiShiftedValues As String = "" 'This string will hold the ASCII shifted values
        Dim HexValues As String = ""
        Dim AsciiShiftedString As String = ""
        Dim AsciiShiftedChar As String = ""
        Dim StrRaw As String 'Variable for string operation, character by character.
        Dim PacketOut As String = ""
        Dim DestinationCallsignStr As String = ""
        Dim DestinationSSIDStr As String = ""
        Dim SourceCallsignStr As String = ""
        Dim SourceSSIDStr As String = ""
        Dim AsciiValHex As String = ""
        Dim PathEnd As Integer = 0
        Dim StrChar As String
        Dim PathStr As String = ""
        Dim DeStrChar As String = ""
        Dim idxDe As Integer = 0
        Dim StrippedPayload As String = ""
        Dim ScanPosition As Integer = 0
        Dim tmpChar As String = ""
        Dim PacketLen As Integer
        Dim PacketAddress As String = ""

        If txtRawKiss.Text = "" Then
            MsgBox("No Packet Data Available!")
            Exit Sub
        End If

        'MESSAGE IS TOO SHORT FOR A VALID PACKET, OR HAS NO CHR(240) AFTER THE TWO ADDRESSES (POSITIONS
        '2 TO 15) AND THE CONTROL BYTE: THE PATH SCAN BELOW ENDS ONLY AT THAT CHR(240).
        If InStr(16, txtRawKiss.Text, Chr(240)) <= 16 Then
            MsgBox("Data is not a valid packet!")
            Exit Sub
        End If
        'CLEAR THE TEXTBOXES IN AND ON THE FORM ( IF necessary )
        lstAnalyze.Items.Clear()
        lstBreakdown.Items.Clear()
        'End of textbox clearing.

        'BEGIN ANALYSIS:
        StrRaw = txtRawKiss.Text ' COPY THE TEXT INTO A STRING VARIABLE
        PacketLen = Len(StrRaw)
        txtPacketLen.Text = PacketLen
        For x = 1 To PacketLen Step 1
            StrChar = Mid(StrRaw, x, 1) 'Get the next character in the string.
            AsciiVal = Asc(StrChar) 'Get the ASCII Integer value of the character.
            AsciiRawValues = AsciiRawValues & " " & Str(AsciiVal)
            ' Dividing with "/" gives a Double, which is rounded half to even when stored in the
            ' Integer. Example: 156 gives 78, the code for "N", while 135 and 137 both give 68.
            AsciiShiftedVal = Asc(StrChar) / 2
            AsciiShiftedValues = AsciiShiftedValues & " " & Str(AsciiShiftedVal)
            AsciiValHex = Hex(AsciiVal)
            HexValues = HexValues & " " & AsciiValHex
            ' Only address bytes become readable this way. Payload bytes come out halved.
            AsciiShiftedChar = Chr(AsciiShiftedVal)
            AsciiShiftedString = AsciiShiftedString & AsciiShiftedChar
            lstAnalyze.Items.Add(StrChar & vbTab & AsciiValHex & vbTab & AsciiVal & vbTab & AsciiShiftedVal & vbTab & AsciiShiftedChar)
        Next x
        txtHex.Text = Trim(HexValues)
        txtAsciiRawValue.Text = Trim(AsciiRawValues)
        txtAsciiShiftedValue.Text = Trim(AsciiShiftedValues)
        txtAsciiShiftedString.Text = AsciiShiftedString
        ' END THE ANALYSIS AND PRINT THE FINAL PACKET.
        'NOW BREAK THE PACKET DOWN INTO ITS COMPONENTS:
        'BREAK DOWN THE FIRST 6 CHARACTERS INTO THE DESTINATION CALLSIGN:
        DestinationCallsignStr = ProcessCallsign(Mid(StrRaw, 2, 6))
        'Break down the next character into the Destination SSID containing Control Bits
        DestinationSSIDStr = ProcessSSID(Mid(StrRaw, 8, 1))
        'Break down the next 6 characters into the source call sign.
        SourceCallsignStr = ProcessCallsign(Mid(StrRaw, 9, 6))
        SourceSSIDStr = ProcessSSID(Mid(StrRaw, 15, 1))
        lstBreakdown.Items.Add("SOURCE CALLSIGN: " + vbTab + SourceCallsignStr)
        lstBreakdown.Items.Add("SOURCE SSID: " + vbTab + vbTab + SourceSSIDStr)
        lstBreakdown.Items.Add("DESTINATION CALLSIGN: " + vbTab + DestinationCallsignStr)
        lstBreakdown.Items.Add("DESTINATION SSID: " + vbTab + DestinationSSIDStr)
        'Check the path:
        ScanPosition = 15
        ' Starts after the source SSID at position 15 and collects every character up to and
        ' including the first Chr(240). PacketAddress therefore holds the digipeater entries
        ' followed by the control byte and that Chr(240).
        Do
            ScanPosition = ScanPosition + 1
            tmpChar = Mid(StrRaw, ScanPosition, 1)
            PacketAddress = PacketAddress & tmpChar
        Loop Until (tmpChar = Chr(240))
        PathStr = ProcessPath(PacketAddress)
        'Process the message area:
        PathEnd = ScanPosition
        PacketOut = Mid(StrRaw, PathEnd + 1, PacketLen)


        'Strip any instances of the KISS frame end character out of the packet before printing it:
        'Usually occurs when an actual AX.25 packet is sent around or picked up by a hand held.
        For idxDe = 1 To Len(PacketOut)
            DeStrChar = Mid(PacketOut, idxDe, 1)
            If DeStrChar = Chr(192) Then
                'Kill the character by not adding it to the stream:
                Continue For ' This is essentially a "goto" by a different name.
            End If
            StrippedPayload = StrippedPayload & DeStrChar
            Continue For
        Next idxDe
        PacketOut = StrippedPayload
        lstBreakdown.Items.Add("PAYLOAD: " + vbTab + vbTab + PacketOut)
        ' Builds the usual text form, for example "N0CALL-1>APRS,WIDE1-1*:hello". PathStr already
        ' begins with a comma when it is not empty.
        PacketOut = SourceCallsignStr & SourceSSIDStr & ">" & DestinationCallsignStr & DestinationSSIDStr & PathStr & ":" & PacketOut
        txtConvertedPacket.Text = PacketOut
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        '  UNLOAD FRMMAIN
        Me.Close()
    End Sub
    ''' <summary>
    ''' Expects exactly two uppercase hex digits and returns eight binary digits, top bit first. A
    ''' digit outside 0-9 or A-F, or a missing one, becomes "NO MATCH". Hex gives only one digit for
    ''' values below 16, for example Hex(5) is "5".
    ''' </summary>
    Function Hex2Bin(ByVal strHex As String)
        Dim hexNippleA As String = "" 'Hex Nibble read from the left side of the full byte.  
        Dim hexNippleB As String = "" 'Hex Nibble read from the right side of the full byte.
        Dim binNippleA As String = "" 'Output Binary value for "A" side of the byte.
        Dim binNippleB As String = "" 'Output Binary Value for "B" side of the byte.
        Dim binHexConverted As String = ""
        hexNippleA = Mid(strHex, 1, 1)
        hexNippleB = Mid(strHex, 2, 1)
        Select Case hexNippleA
            Case "0"
                binNippleA = "0000"
            Case "1"
                binNippleA = "0001"
            Case "2"
                binNippleA = "0010"
            Case "3"
                binNippleA = "0011"
            Case "4"
                binNippleA = "0100"
            Case "5"
                binNippleA = "0101"
            Case "6"
                binNippleA = "0110"
            Case "7"
                binNippleA = "0111"
            Case "8"
                binNippleA = "1000"
            Case "9"
                binNippleA = "1001"
            Case "A"
                binNippleA = "1010"
            Case "B"
                binNippleA = "1011"
            Case "C"
                binNippleA = "1100"
            Case "D"
                binNippleA = "1101"
            Case "E"
                binNippleA = "1110"
            Case "F"
                binNippleA = "1111"
            Case Else
                binNippleA = "NO MATCH"
        End Select
        Select Case hexNippleB
            Case "0"
                binNippleB = "0000"
            Case "1"
                binNippleB = "0001"
            Case "2"
                binNippleB = "0010"
            Case "3"
                binNippleB = "0011"
            Case "4"
                binNippleB = "0100"
            Case "5"
                binNippleB = "0101"
            Case "6"
                binNippleB = "0110"
            Case "7"
                binNippleB = "0111"
            Case "8"
                binNippleB = "1000"
            Case "9"
                binNippleB = "1001"
            Case "A"
                binNippleB = "1010"
            Case "B"
                binNippleB = "1011"
            Case "C"
                binNippleB = "1100"
            Case "D"
                binNippleB = "1101"
            Case "E"
                binNippleB = "1110"
            Case "F"
                binNippleB = "1111"
            Case Else
                binNippleB = "NO MATCH"
        End Select
        binHexConverted = binNippleA & binNippleB
        Return binHexConverted

    End Function

    Function ProcessSSID(strSSIDByte As String)
        Dim convertedIntegerSSID As Integer = 0
        Dim ConvertedHex As String = ""
        Dim ssidBits As String = ""
        Dim convertedBinary As String = ""
        Dim asciiHexSSIDOut As String = ""

        convertedIntegerSSID = Asc(strSSIDByte)
        ConvertedHex = Hex(convertedIntegerSSID)
        convertedBinary = Hex2Bin(ConvertedHex)
        ' The byte is written as eight binary digits, top bit first, so positions 4 to 7 hold the
        ' four SSID bits. Example: 0x62 gives "01100010", positions 4 to 7 are "0001", so the
        ' result is "-1". 0x60 gives "0000", so SSID 0 adds no suffix at all.
        ssidBits = Mid(convertedBinary, 4, 4)
        Select Case ssidBits
            Case "0000"
                asciiHexSSIDOut = ""
            Case "0001"
                asciiHexSSIDOut = "-1"
            Case "0010"
                asciiHexSSIDOut = "-2"
            Case "0011"
                asciiHexSSIDOut = "-3"
            Case "0100"
                asciiHexSSIDOut = "-4"
            Case "0101"
                asciiHexSSIDOut = "-5"
            Case "0110"
                asciiHexSSIDOut = "-6"
            Case "0111"
                asciiHexSSIDOut = "-7"
            Case "1000"
                asciiHexSSIDOut = "-8"
            Case "1001"
                asciiHexSSIDOut = "-9"
            Case "1010"
                asciiHexSSIDOut = "-10"
            Case "1011"
                asciiHexSSIDOut = "-11"
            Case "1100"
                asciiHexSSIDOut = "-12"
            Case "1101"
                asciiHexSSIDOut = "-13"
            Case "1110"
                asciiHexSSIDOut = "-14"
            Case "1111"
                asciiHexSSIDOut = "-15"
        End Select
        Return asciiHexSSIDOut
    End Function

    Function ProcessCallsign(strKissCallsign As String)
        Dim s As Integer = 0
        Dim ConvertedCallsign As String = ""
        Dim ShiftedString As String = ""
        'Start a loop from 1 to 6, loop back and process each characte in StrRaw
        For s = 1 To 6 Step 1
            ' Each address character is stored doubled, and halving restores it. Padding bytes
            ' 0x40 halve to a space and are dropped wherever they occur, so short callsigns keep
            ' no trailing spaces. Needs six characters, since Asc raises an error on the empty
            ' string Mid returns past the end.
            ShiftedString = Chr(Asc(Mid(strKissCallsign, s, 1)) / 2)
            If ShiftedString = " " Then 'we've processed all the valid characters
                ConvertedCallsign = ConvertedCallsign
            Else 'No funny characters in the KISS Callsign.
                ConvertedCallsign = ConvertedCallsign & ShiftedString
            End If
        Next s
        Return ConvertedCallsign
    End Function

  
    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        '  UNLOAD FRMMAIN
        Me.Close()
    End Sub

    Private Sub txtRawKiss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRawKiss.TextChanged

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub
    Function ProcessPath(strRawKissPath As String)
        Dim i As Integer = 0
        Dim j As Integer = -6
        Dim PathLen As Integer = 0
        Dim FiltPath As String = ""
        Dim ProcessedPath As String = ""
        Dim k As Integer = 0
        Dim idx As Integer = 0
        Dim convertedString As String = ""
        Dim ssidTmp As String = ""
        Dim tmpString As String = ""
        Dim SSIDTmpBinary As String = ""
        Dim DigipeatIndicator As Boolean = False
        Dim DigiCount As Integer = 0
        PathLen = Len(strRawKissPath)
        ' The last two characters are the control byte and the Chr(240) that ended the scan in
        ' cmdAnalyze, so only whole seven-byte digipeater entries should remain. Example: two
        ' digipeaters give 16 characters, 14 after trimming, so DigiCount is 2.
        FiltPath = Mid(strRawKissPath, 1, PathLen - 2)
        ' Integer division drops an incomplete entry at the end, so a length that is not a multiple of
        ' seven still gives a count. Example: 10 \ 7 is 1.
        DigiCount = Len(FiltPath) \ 7
        For i = 1 To DigiCount Step 1
            tmpString = ""
            ' j steps 1, 8, 15 to the six callsign characters of each seven-byte entry. k steps 7,
            ' 14, 21 to the SSID byte that ends it.
            j = j + 7
            k = k + 7
            convertedString = Mid(FiltPath, j, 6)
            For idx = 1 To 6 Step 1
                ' Trim inside the loop removes the padding spaces from each halved callsign.
                tmpString = tmpString & Chr(Asc(Mid(convertedString, idx, 1)) / 2)
                tmpString = Trim(tmpString)
            Next idx
            ssidTmp = ProcessSSID(Mid(FiltPath, k, 1))
            SSIDTmpBinary = Hex2Bin(Hex(Asc(Mid(FiltPath, k, 1)))) 'Just checking reg.
            'IF we know that the digipeated isthe "most recent" digipeater, it will be the last in the path.
            'Check the SSID for the digipeated (hasbeen) bit:
            If Mid(SSIDTmpBinary, 1, 1) = "1" Then
                DigipeatIndicator = True
                ProcessedPath = ProcessedPath + "," + tmpString + ssidTmp + "*"
            Else
                DigipeatIndicator = False
                ProcessedPath = ProcessedPath + "," + tmpString + ssidTmp
            End If
            lstBreakdown.Items.Add("DIGIPEATER " & i & ": " & vbTab + vbTab + tmpString + ssidTmp)
            ' Note that we are not linking the digipeater string to the original calling station.
            ' This code is used to process the digipeaer string itself.
            
        Next i
        Return ProcessedPath
    End Function

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the port when the form closes, so it is not left held after exit.
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SettingsToolStripMenuItem.Enabled = False
        HelpToolStripMenuItem.Enabled = False
        ComboPorts.Visible = False
        cmdOpenPort.Visible = False
        cmdClosePort.Visible = False
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1

            ComboPorts.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next

    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' Only fills the input box, and the frame is decoded when Analyze is clicked. ReadLine
        ' waits for the port's NewLine.
        txtRawKiss.Text = SerialPort1.ReadLine()
    End Sub

    Private Sub cmdOpenPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenPort.Click
        SerialPort1.PortName = ComboPorts.SelectedItem
        SerialPort1.Open()
        cmdOpenPort.Enabled = False
        cmdClosePort.Enabled = True
    End Sub

    Private Sub cmdClosePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClosePort.Click
        SerialPort1.Close()
        cmdClosePort.Enabled = False
        cmdOpenPort.Enabled = True
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

    End Sub
End Class
