Imports BrineRix

''' <summary>
''' Converts fixed strings between legacy Sinhala and Tamil font encodings and Unicode in both
''' directions.
''' </summary>
Public Class ConverterTests

    Private ReadOnly conv As New ConverterEngine
    ''' <summary>
    ''' The zero-width joiner after the virama makes the conjunct form part of the expected text.
    ''' </summary>
    Private ReadOnly sriLanka As String = "ශ්" & ChrW(&H200D) & "රී ලංකා"

    <Fact>
    Public Sub DlManelToUnicodeAndBack()
        Assert.Equal("මම පොත කියවමු.", conv.AA_DL_Uni("uu fmd; lshjuq."))
        Assert.Equal("uu fmd; lshjuq.", conv.Uni_DL("මම පොත කියවමු."))
    End Sub

    <Fact>
    Public Sub AaDlReportsHundredPercent()
        Dim got As String = ""
        ' The event hands over a percentage string, passed ByRef, and the converted word. The
        ' handler keeps only the last pair it receives.
        AddHandler conv.onConvertWord, Sub(ByRef n As String, w As String) got = n & " " & w
        conv.AA_DL_Uni("fmd;")
        ' With a one-word input, the only report is 100% for that word.
        Assert.Equal("100% පොත", got)
    End Sub

    <Fact>
    Public Sub FmAbhayaToUnicode()
        Assert.Equal(sriLanka & " මගේ ගෙදර", conv.FMAbhaya_Uni("Y%S ,xld uf.a f.or"))
    End Sub

    <Fact>
    Public Sub KaputaDotComBothWays()
        Assert.Equal("පොත කියවමු", conv.KaputCom_Uni("fmd; lshjuq"))
        Assert.Equal("fmd; lshjuq", conv.Uni_KaputCom("පොත කියවමු"))
        ' For this text the DL and Kaputa.com forms are identical, so both conversions return
        ' their input unchanged.
        Assert.Equal("uu fmd; lshjuq.", conv.DL_Kaputadotcom("uu fmd; lshjuq."))
        Assert.Equal("uu fmd; lshjuq", conv.Kaputadotcom_DL("uu fmd; lshjuq"))
    End Sub

    <Fact>
    Public Sub BaminiBothWays()
        Assert.Equal("தமிழ் கோயில்", conv.Bamini_TamilUni("jkpo; Nfhapy;"))
        Assert.Equal("jkpo; Nfhapy;", conv.TamilUni_Bamini("தமிழ் கோயில்"))
    End Sub

    <Fact>
    Public Sub UnicodeToTipitakaSinhala1()
        Assert.Equal("Y%S ,xld", conv.Uni_TipitakaSinhala1(sriLanka))
    End Sub

End Class
