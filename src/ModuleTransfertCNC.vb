' Holds serial port settings in public module fields and saves them to, or restores them from, an
' XML file. SaveTransfertCNC builds a document with root d and writes ten config elements, each a
' copy of the current field values, then saves it to the given path. OpenTransfertCNC loads that
' file and copies each known child element back into the matching field. The fields are the only
' state the two routines share, so callers set them before saving and read them after opening.
Imports System.Xml
Module ModuleTransfertCNC
#Region "Sauvegarde des Réglages du Programme en fichier XML"
    Public Var_PortName As String
    Public Var_BaudRate As String
    Public Var_Parity As String
    Public Var_DataBits As String
    Public Var_StopBits As String
    Public Var_chkDTR As Boolean
    Public Var_chkRTS As Boolean
    Public Var_chkCTS As Boolean
    Public Var_chkDSR As Boolean
    Public Var_chkCD As Boolean
    ''' <summary>
    ''' Starts at 0 until OpenTransfertCNC finds a Var_gbMode element; it is written with CStr and
    ''' read back with CInt.
    ''' </summary>
    Public Var_gbMode As Integer = 0

    Sub SaveTransfertCNC(ByVal pth As String)

        Dim xml As New XmlDocument
        xml.LoadXml("<d></d>")
        Dim r As XmlElement, e As XmlElement
        Dim indice As Integer = 0
        ' Runs for indice 0 through 9, so the saved file holds ten identical config elements.
        While indice < 10
            r = xml.CreateElement("config")
            e = xml.CreateElement("Var_PortName")
            e.InnerText = Var_PortName
            r.AppendChild(e)
            e = xml.CreateElement("Var_BaudRate")
            e.InnerText = Var_BaudRate
            r.AppendChild(e)
            e = xml.CreateElement("Var_Parity")
            e.InnerText = Var_Parity
            r.AppendChild(e)
            e = xml.CreateElement("Var_DataBits")
            e.InnerText = Var_DataBits
            r.AppendChild(e)
            e = xml.CreateElement("Var_StopBits")
            e.InnerText = Var_StopBits
            r.AppendChild(e)
            e = xml.CreateElement("Var_chkDTR")
            ' CStr turns the Boolean into "True" or "False", text that CBool accepts again on
            ' load.
            e.InnerText = CStr(Var_chkDTR)
            r.AppendChild(e)
            e = xml.CreateElement("Var_chkRTS")
            e.InnerText = CStr(Var_chkRTS)
            r.AppendChild(e)
            e = xml.CreateElement("Var_chkCTS")
            e.InnerText = CStr(Var_chkCTS)
            r.AppendChild(e)
            e = xml.CreateElement("Var_chkDSR")
            e.InnerText = CStr(Var_chkDSR)
            r.AppendChild(e)
            e = xml.CreateElement("Var_chkCD")
            e.InnerText = CStr(Var_chkCD)
            r.AppendChild(e)
            e = xml.CreateElement("Var_gbMode")
            e.InnerText = CStr(Var_gbMode)
            r.AppendChild(e)
            xml.DocumentElement.AppendChild(r)
            indice += 1

        End While
        ' Save replaces any file already at pth.
        xml.Save(pth)
    End Sub

    Sub OpenTransfertCNC(ByVal pth As String)
        Dim xml As New XmlDocument
        Try
            xml.Load(pth)
        Catch ex As Exception
            ' If the file is missing or is not valid XML, every field keeps its current value.
            Exit Sub
        End Try

        Dim nl As XmlNodeList = xml.DocumentElement.GetElementsByTagName("config")

        ' Config elements are read in document order and each overwrites the fields, so the values
        ' from the last one remain; a missing child leaves its field unchanged.
        For Each r As XmlNode In nl

            For Each y As XmlNode In r.ChildNodes
                If y.LocalName = "Var_PortName" Then Var_PortName = y.InnerText
                If y.LocalName = "Var_BaudRate" Then Var_BaudRate = y.InnerText
                If y.LocalName = "Var_Parity" Then Var_Parity = y.InnerText
                If y.LocalName = "Var_DataBits" Then Var_DataBits = y.InnerText
                If y.LocalName = "Var_StopBits" Then Var_StopBits = y.InnerText
                ' A value that CBool cannot convert raises an exception that this Sub does not
                ' catch.
                If y.LocalName = "Var_chkDTR" Then Var_chkDTR = CBool(y.InnerText)
                If y.LocalName = "Var_chkRTS" Then Var_chkRTS = CBool(y.InnerText)
                If y.LocalName = "Var_chkCTS" Then Var_chkCTS = CBool(y.InnerText)
                If y.LocalName = "Var_chkDSR" Then Var_chkDSR = CBool(y.InnerText)
                If y.LocalName = "Var_chkCD" Then Var_chkCD = CBool(y.InnerText)
                If y.LocalName = "Var_gbMode" Then Var_gbMode = CInt(y.InnerText)

            Next
        Next
    End Sub
#End Region
End Module
