' Prints what SrConvNet.cir2lat makes of the text given on the command line, in both directions:
' first Latin to Cyrillic (b = True), then Cyrillic to Latin (b = False).
Module Program

    Sub Main(ByVal args() As String)

        Dim tekst As String = String.Join(" ", args)
        Console.WriteLine(SrConvNet.SrConvNet.cir2lat(tekst, True))
        Console.WriteLine(SrConvNet.SrConvNet.cir2lat(tekst, False))

    End Sub

End Module
