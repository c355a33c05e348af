Imports System.IO
Imports vidSwitchGui
Imports Xunit

Public Class IniFileTests
    <Fact>
    Public Sub GetString_TakesTheKeyOfItsOwnSectionOnly()
        Dim name As String = Path.GetTempFileName()
        ' src0 stands only under [VideoDest], so the VideoSource lookup must give the default;
        ' "[videosource]" and "SRC1 = Camera" test case-blind names and trimming.
        File.WriteAllLines(name, {"[VideoDest]", "src0=Wrong", "[videosource]", "SRC1 = Camera"})
        Dim ini As New IniFile(name)

        Assert.Equal("Source 0", ini.GetString("VideoSource", "src0", "Source 0"))
        Assert.Equal("Camera", ini.GetString("VideoSource", "src1", "Source 1"))
        Assert.Equal(7, ini.GetInteger("SerialPort", "port", 7))
        File.Delete(name)
    End Sub

    <Fact>
    Public Sub WriteString_ReplacesInPlaceAndAddsToItsSection()
        Dim name As String = Path.GetTempFileName()
        ' The comment and blank lines must survive; src1 lands after src0, before the blank line,
        ' and the missing SerialPort section is appended.
        File.WriteAllLines(name, {"; switcher names", "[VideoSource]", "src0=Camera", "", "[VideoDest]", "dst0=Monitor"})
        Dim ini As New IniFile(name)

        ini.WriteString("VideoSource", "src0", "Tape")
        ini.WriteString("VideoSource", "src1", "Deck")
        ini.WriteInteger("SerialPort", "port", 2)

        Assert.Equal({"; switcher names", "[VideoSource]", "src0=Tape", "src1=Deck", "", "[VideoDest]", "dst0=Monitor", "[SerialPort]", "port=2"}, File.ReadAllLines(name))
        File.Delete(name)
    End Sub
End Class
