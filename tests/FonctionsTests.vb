Imports System.Globalization
Imports System.Threading

Public Class FonctionsTests

    <Fact>
    Public Sub Converters_SameTextUnderFrench()
        ' The caller's culture is restored in Finally, so a failed assertion does not leave fr-FR
        ' for later tests.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            Dim hei As New GCODEtoHEIDENHAIN("G1 X10.5 Y-3" & vbLf & "G3 X1.25 Y2 R2.5")
            hei.traiteProg()
            Assert.Equal({"0 BEGIN PGM CONVERT MM;", "1 L  X10,5 Y-3 ;", "2 CR X1,25 Y2 R2,5 DR+;", "3 END PGM CONVERT MM;"}, Lignes(hei.sourceHei))
            Dim mm As New TransformValue("N10 G2 X1 Y0.5 R0.25", 25.4F)
            mm.traiteProg()
            Assert.Equal({" N10G2  X25.4 Y12.7 R6.35"}, Lignes(mm.sourceNew))
            Dim pouces As New TransformValue("G1 X-0.01 Y.5 Z12.3456", 0.03937008F)
            pouces.traiteProg()
            ' At 0.03937008 per mm, -0.01 gives -0.0004 and is written 0; 0.5 gives 0.0197,
            ' written 0.02; 12.3456 gives 0.48605, written 0.486.
            Assert.Equal({"G1  X0 Y0.02 Z0.486"}, Lignes(pouces.sourceNew))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
