''' <summary>
''' Checks cir2lat in both directions: Lj, Nj and Dž become single Cyrillic letters and back, with
''' case kept.
''' </summary>
Public Class SrConvNetTests

    <Fact>
    Public Sub LatinToCyrillicMakesOneLetterOfEachDigraphAndKeepsCase()
        Assert.Equal("Љубав, њега и Џак", SrConvNet.SrConvNet.cir2lat("Ljubav, njega i Džak", True))
        ' In all-capital input, LJ becomes Љ.
        Assert.Equal("ЉУБАВ, ЊЕГА И ЏАК", SrConvNet.SrConvNet.cir2lat("LJUBAV, NJEGA I DŽAK", True))
    End Sub

    <Fact>
    Public Sub CyrillicToLatinKeepsCase()
        Assert.Equal("Ljubav, njega i Džak", SrConvNet.SrConvNet.cir2lat("Љубав, њега и Џак", False))
    End Sub

End Class
