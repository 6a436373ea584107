' A Windows Forms serial terminal that sends the contents of a text box out of a COM port in one
' of three modes chosen by radio buttons: plain text, hex digits turned into bytes, or line by
' line through a temporary file. Port settings come from combo boxes and check boxes. OpenPort
' applies them to a fresh open, and each send opens, writes and closes the port again. Named
' configurations are XML files in a TransfertConfig folder under UserFolder, moved between the
' form and ModuleTransfertCNC fields by saveConfig and LoadConfig.
Imports System.IO
Public Class Terminal

    Private comport As New IO.Ports.SerialPort
    ''' <summary>
    ''' Set True only after a successful Open and back to False where this class closes the port;
    ''' OpenPort returns it.
    ''' </summary>
    Private PortOpen As Boolean = False

    Private Sub Terminal_FormClosed(ByVal sender As Object, _
            ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If comport.IsOpen = True Then comport.Close()
    End Sub

    Private Sub Terminal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Log(String.Format("Application Started at {0}", DateTime.Now))
        cmbPortName.SelectedIndex = 0
        cmbBaudRate.SelectedIndex = 0
        cmbParity.SelectedIndex = 0
        cmbDataBits.SelectedIndex = 0
        cmbStopBits.SelectedIndex = 0
        Traduction.traducAll(Me)
        ' Runs after the combo defaults are set, so selecting the first listed configuration can
        ' overwrite those defaults with saved values.
        Call ListeConfigurations()
    End Sub

    Private Sub btnOpenPort_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpenPort.Click
        OpenPort()
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object and callers compare it with True;
    ''' closing first lets changed settings apply to a port that was already open.
    ''' </summary>
    Private Function OpenPort()
        If comport.IsOpen = True Then
            comport.Close()
            PortOpen = False
        End If

        ' CInt and Enum.Parse sit outside the Try, so non-numeric text or an unknown parity name
        ' throws here; only a failure of Open itself is caught and logged.
        comport.BaudRate = CInt(cmbBaudRate.Text)
        comport.DataBits = CInt(cmbDataBits.Text)
        ' The integer is converted to the StopBits enum, so 1 gives One and 2 gives Two.
        comport.StopBits = CInt(cmbStopBits.Text)
        comport.Parity = [Enum].Parse(GetType(IO.Ports.Parity), cmbParity.Text)
        comport.PortName = cmbPortName.Text
        ' With ASCII encoding, string writes send any character above 127 as '?', which is why
        ' loadDataSend replaces accented letters.
        comport.Encoding = System.Text.Encoding.ASCII
        comport.DtrEnable = chkDTR.Checked
        comport.RtsEnable = chkRTS.Checked
        Try
            comport.Open()
            Log(comport.PortName & " is open")
            PortOpen = True
        Catch ex As Exception
            Log("Could not open the COM port (is unavailable).")
        End Try
        Return PortOpen
    End Function

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        ' The port stays open only for one send, and it is closed afterwards even if SendData
        ' logged an error.
        If OpenPort() = True Then
            SendData()
            If comport.IsOpen = True Then
                comport.Close()
                PortOpen = False
                Log("Port is close")
            End If
        Else
            Log("Fail Open Port")
        End If
    End Sub

    Private Sub SendData()
        If rbText.Checked Then
            comport.Write(txtSendData.Text)
        ElseIf rbHex.Checked Then
            ' An empty box makes HexStringToByteArray return Nothing, so reading Length throws and
            ' the Catch logs that message.
            Try
                Dim hexbytes As Byte() = HexStringToByteArray(txtSendData.Text)
                comport.Write(hexbytes, 0, hexbytes.Length)
            Catch errormsg As Exception
                Log(errormsg.Message)
            End Try

        ElseIf rbFil.Checked Then
            ' The text is stored in file.txt and read back, so each line goes out through
            ' WriteLine with the port's NewLine ending, whether the box separated lines with CR,
            ' LF or CRLF.
            WriteTexte(UserFolder & "\file.txt", txtSendData.Text)
            Dim lineInput As String
            Dim myStreamReader As TextReader
            myStreamReader = File.OpenText(UserFolder & "\file.txt")
            lineInput = myStreamReader.ReadLine()
            Do While Not lineInput Is Nothing
                comport.WriteLine(lineInput)
                lineInput = myStreamReader.ReadLine()
            Loop
            myStreamReader.Close()

        End If

        ' Selecting the sent text lets the next typing replace it.
        txtSendData.SelectAll()
    End Sub


    Private Sub Log(ByVal msg As String)

        rtfTerminal.SelectedText = String.Empty
        rtfTerminal.SelectionFont = New Font(rtfTerminal.SelectionFont, FontStyle.Bold)
        rtfTerminal.SelectionColor = Color.White
        ' The bold white selection format is set just before the message is appended.
        rtfTerminal.AppendText(msg & vbNewLine)
        rtfTerminal.ScrollToCaret()
    End Sub


    ' Convert the string to a byte array
    '
    ' @param str - input string
    ' @return - converted bytes
    Public Function HexStringToByteArray(ByVal str As String) As Byte()
        ' In Visual Basic an empty string also equals Nothing, so "" returns Nothing as well.
        If str = Nothing Then
            Return Nothing
        End If
        Dim numBytes As Byte(), i As Integer, j As Integer
        ' One byte per pair, the last one alone for an odd length: "0A1B" (4 chars) gives
        ' (4+1)\2-1 = 1, an array of 2 bytes, and "0A1" also 2.
        numBytes = New Byte((Len(str) + 1) \ 2 - 1) {} ' zero offset
        j = 0
        For i = 1 To Len(str) Step 2
            ' Mid is 1-based and takes two characters, or one at the end: "0A1" gives "&H0A" = 10
            ' and "&H1" = 1, so {10, 1}.
            numBytes(j) = Val("&H" + Mid(str, i, 2))
            j = j + 1
        Next
        Return numBytes
    End Function

    ' Convert a byte array to a hex string
    ' @param data - input array
    ' @return - output hex
    Private Function ByteArrayToHexString(ByVal data As Byte()) As String
        Dim dataChar As [Byte]
        ' Three characters per byte: two hex digits and a space, so {10, 255} gives "0A FF " after
        ' ToUpper.
        Dim dataString As New Text.StringBuilder(data.Length * 3)
        For Each dataChar In data
            dataString.Append(Convert.ToString(dataChar, 16).PadLeft(2, "0"c).PadRight(3, " "c))
        Next
        Return dataString.ToString().ToUpper()
        'StringBuilder, as the name suggests is mutable and can be changed dynamically. 
        'Each time you concatenate a string, a new String object is created 
        'and the old one is marked as garbage. With StringBuilder no new object is created, it just saves you memory and garbage collector overloading
    End Function
#Region "Chargement  "
    Public Sub loadDataSend(ByVal source As String)
        Dim NewLine As String = vbNewLine
        Dim i As Integer
        Dim tmp As String()
        ' Lines are split on LF alone, so the CR of a CRLF pair is removed below; blank lines are
        ' dropped and each kept line ends with vbNewLine. For example, "a" CR LF CR LF "b" becomes
        ' "a" CRLF "b" CRLF.
        tmp = source.Split(ControlChars.Lf)
        Dim newTmp As String = ""
        For i = 0 To tmp.Length - 1
            Dim Line As String = tmp(i).Trim
            Line = Line.Replace(vbLf, "")
            Line = Line.Replace(vbCr, "")
            Line = Line.Replace("é", "e")  'e minuscule accent aigue e
            Line = Line.Replace("è", "e")  'e minuscule accent grave e
            Line = Line.Replace("ô", "o")  'o minuscule accent circonflexe o
            Line = Line.Replace("ê", "e")  'e minuscule accent circonflex e
            Line = Line.Replace("Ø", "D")  'O barre D
            If Not Line.Trim = "" Then newTmp += Line + NewLine

        Next i
        txtSendData.Text = newTmp
    End Sub

#End Region
#Region " Process Configurations "

    Private Sub ListeConfigurations()
        Try
            ComfigMachines.Items.Clear()
            Dim initConfiguration() As String = Directory.GetFileSystemEntries(UserFolder & "\TransfertConfig")
            For Each Line As String In initConfiguration
                ' Cutting off the folder prefix and removing separator characters leaves just the
                ' file name.
                Dim tempNomConfig As String = Mid(Line, Len(UserFolder & "\TransfertConfig") + 1)
                tempNomConfig = Replace(tempNomConfig, Path.DirectorySeparatorChar, "")
                ' File.Exists skips subfolders, and ".xml" may appear anywhere in the name;
                ' Replace then removes every occurrence.
                If File.Exists(Line) And tempNomConfig.IndexOf(".xml") <> -1 Then
                    Dim NomConfig As String = tempNomConfig.Replace(".xml", "")
                    ComfigMachines.Items.Add(NomConfig)

                End If

            Next

            ' Throws on an empty list, as GetFileSystemEntries does for a missing folder, and the
            ' empty Catch ignores both. Otherwise the index change fires SelectedIndexChanged and
            ' loads the first listed configuration.
            ComfigMachines.SelectedIndex = 0


        Catch e As Exception

        End Try
    End Sub

    Private Sub BtnSaveConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveConfig.Click
        ' Copies the form into the module fields first so the saved file holds the current
        ' settings; InputBox returns "" on Cancel, and then nothing is written.
        saveConfig()
        Dim tmpNom As String = InputBox("Enter name", "Enter name")
        If tmpNom <> "" Then
            SaveTransfertCNC(UserFolder & "\TransfertConfig\" & tmpNom & ".xml")
            ' Rebuilding the list reselects its first entry, so that configuration is loaded back
            ' into the form.
            ListeConfigurations()
        End If
    End Sub

    '' Process Load Configuration
    Private Sub ComfigMachines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComfigMachines.SelectedIndexChanged

        Dim ConfigFile As String = UserFolder & "\TransfertConfig\" & ComfigMachines.Text & ".xml"
        If File.Exists(ConfigFile) Then
            ' OpenTransfertCNC is given the file before LoadConfig copies the module fields into
            ' the controls.
            OpenTransfertCNC(ConfigFile)
            LoadConfig()
        End If

    End Sub
    Public Sub LoadConfig()
        With Me
            .cmbPortName.Text = ModuleTransfertCNC.Var_PortName
            .cmbBaudRate.Text = ModuleTransfertCNC.Var_BaudRate
            .cmbParity.Text = ModuleTransfertCNC.Var_Parity
            .cmbDataBits.Text = ModuleTransfertCNC.Var_DataBits
            .cmbStopBits.Text = ModuleTransfertCNC.Var_StopBits
            .chkDTR.Checked = ModuleTransfertCNC.Var_chkDTR
            .chkRTS.Checked = ModuleTransfertCNC.Var_chkRTS
            ' CTS, DSR and CD are stored and restored, though OpenPort applies only DTR and RTS.
            .chkCTS.Checked = ModuleTransfertCNC.Var_chkCTS
            .chkDSR.Checked = ModuleTransfertCNC.Var_chkDSR
            .chkCD.Checked = ModuleTransfertCNC.Var_chkCD

            ' Modes 0, 1 and 2 match the numbers saveConfig writes; any other value leaves the
            ' radio buttons unchanged.
            Select Case ModuleTransfertCNC.Var_gbMode
                Case 0
                    .rbText.Checked = True
                Case 1
                    .rbHex.Checked = True
                Case 2
                    .rbFil.Checked = True
            End Select

        End With
    End Sub

    Public Sub saveConfig()
        With Me
            ModuleTransfertCNC.Var_PortName = .cmbPortName.Text
            ModuleTransfertCNC.Var_BaudRate = .cmbBaudRate.Text
            ModuleTransfertCNC.Var_Parity = .cmbParity.Text
            ModuleTransfertCNC.Var_DataBits = .cmbDataBits.Text
            ModuleTransfertCNC.Var_StopBits = .cmbStopBits.Text
            ModuleTransfertCNC.Var_chkDTR = .chkDTR.Checked
            ModuleTransfertCNC.Var_chkRTS = .chkRTS.Checked
            ModuleTransfertCNC.Var_chkCTS = .chkCTS.Checked
            ModuleTransfertCNC.Var_chkDSR = .chkDSR.Checked
            ModuleTransfertCNC.Var_chkCD = .chkCD.Checked
            ' Only one radio button is checked at a time, so one of these assignments sets the
            ' mode that LoadConfig later restores.
            If .rbText.Checked = True Then ModuleTransfertCNC.Var_gbMode = 0
            If .rbHex.Checked = True Then _
                ModuleTransfertCNC.Var_gbMode = 1
            If .rbFil.Checked = True Then ModuleTransfertCNC.Var_gbMode = 2
        End With

    End Sub

#End Region
End Class
