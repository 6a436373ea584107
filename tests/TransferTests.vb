''' <summary>
''' Tests for the serial terminal. One checks that loaded program text loses blank lines, leading
''' spaces and accents, and ends each line with CRLF. The other saves port settings to a file,
''' clears the shared settings and checks the form reads them back.
''' </summary>
Public Class TransferTests

    <Fact>
    Public Sub Terminal_TakesTheProgramWithoutBlankLinesOrAccents()
        Dim f As CncFile = Editeur("G0 X1 (é è)" & vbCrLf & vbCrLf & "  M30 (Ø10 ô ê)" & vbLf & "   " & vbLf)
        Dim t As New Terminal
        t.loadDataSend(f.progaffich.Text)
        Assert.Equal("G0 X1 (e e)" & vbCrLf & "M30 (D10 o e)" & vbCrLf, t.txtSendData.Text)
    End Sub

    ''' <summary>
    ''' Resets the shared settings so any values found afterwards must come from the saved file.
    ''' </summary>
    Private Sub Efface()
        Var_PortName = "" : Var_BaudRate = "" : Var_Parity = "" : Var_DataBits = "" : Var_StopBits = ""
        Var_chkDTR = False : Var_chkRTS = False : Var_gbMode = 0
    End Sub

    <Fact>
    Public Sub Terminal_SavedConfigurationReadBackIntoTheForm()
        Demarre()
        For Each f As String In Directory.GetFiles(Dossier("TransfertConfig"))
            File.Delete(f)
        Next
        Var_PortName = "COM3" : Var_BaudRate = "9600" : Var_Parity = "Odd" : Var_DataBits = "8" : Var_StopBits = "2"
        Var_chkDTR = True : Var_chkRTS = False : Var_gbMode = 2
        SaveTransfertCNC(UserFolder & "\TransfertConfig\Mill.xml")
        Efface()
        Dim t As New Terminal
        t.Show()
        ' The combo shows the saved file's name without its extension.
        Assert.Equal("Mill", t.ComfigMachines.Text)
        Efface()
        ' saveConfig copies the form's loaded fields back into the shared variables checked below.
        t.saveConfig()
        Assert.Equal({"COM3", "9600", "Odd", "8", "2"}, {Var_PortName, Var_BaudRate, Var_Parity, Var_DataBits, Var_StopBits})
        Assert.True(Var_chkDTR)
        Assert.False(Var_chkRTS)
        Assert.Equal(2, Var_gbMode)
    End Sub

End Class
