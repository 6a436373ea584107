Imports System.Globalization
Imports System.Threading

Public Class FonctionsTests

    <Fact>
    Public Sub Numbers_WrittenWithAPointAndReadWithEither()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            Assert.Equal("10", HelperToGCode(10))
            Assert.Equal("-0.4", HelperToGCode(-0.4F))
            Assert.Equal("12.346", HelperToGCode(12.34567D))
            Assert.Equal("0", HelperToGCode(-0.0001))
            Assert.Equal("2.5", HelperToGCode(New NumericUpDown With {.DecimalPlaces = 1, .Value = 2.5D}))
            Assert.Equal("-42,3", HelperToHEIDENHAIN(-42.3F))
            Assert.Equal(-3.0, TrouvevalLigne("Y", "G1 X10.5 Y-3"))
            Assert.Equal(4.0, TrouvevalLigne("R", "CR X5 Y2 R4 DR-"))
            Assert.Equal(3.0, TrouvevalLigne("T", " M6 T3 "))
            Assert.Equal(-42.3, TrouvevalLigne("Y", "X44 Y-42,3 M5"))
            Assert.Equal(0.5, TrouvevalLigne("X", "G0 X.5"))
            Assert.Equal(0.0, TrouvevalLigne("Z", "G1 X5"))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub Converters_SameTextUnderFrench()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            Dim hei As New GCODEtoHEIDENHAIN("G1 X10.5 Y-3" & vbLf & "G3 X1.25 Y2 R2.5")
            hei.traiteProg()
            Assert.Equal({"0 BEGIN PGM CONVERT MM;", "1 L  X10,5 Y-3 ;", "2 CR X1,25 Y2 R2,5 DR+;", "3 END PGM CONVERT MM;"}, Lignes(hei.sourceHei))
            Dim mm As New TransformValue("N10 G2 X1 Y0.5 R0.25", 25.4F)
            mm.traiteProg()
            Assert.Equal({" N10G2  X25.4 Y12.7 R6.35"}, Lignes(mm.sourceNew))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
