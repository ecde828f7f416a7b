''' <summary>
''' Converts text between Serbian Latin and Cyrillic scripts using two parallel tables, where the
''' entry at each index in one table is the counterpart of the entry at that index in the other. The
''' single shared method walks the tables in index order and replaces matches across the whole
''' string, with a Boolean choosing the direction. Table order matters, because the two-letter Latin
''' digraphs must be consumed before the single letters they are built from.
''' </summary>
Public Class SrConvNet
    ''' <summary>
    ''' Returns tekst converted from Latin to Cyrillic when b is True, and from Cyrillic to Latin
    ''' otherwise; characters not in the tables pass through unchanged.
    ''' </summary>
    Public Shared Function cir2lat(ByVal tekst As String, ByVal b As Boolean) As String
        Dim lat() As String
        Dim cir() As String
        ReDim lat(60)
        ReDim cir(60)

        ' Digraphs sit at indexes 0 to 5 so that, going to Cyrillic, they are replaced before
        ' single letters: "Ljubav" first becomes "Љubav" and ends as "Љубав", whereas replacing
        ' "L" and "j" separately would give "Лјубав".
        lat(0) = "Lj"
        lat(1) = "Nj"
        lat(2) = "Dž"
        lat(3) = "lj"
        lat(4) = "nj"
        lat(5) = "dž"
        lat(6) = "A"
        lat(7) = "B"
        lat(8) = "V"
        lat(9) = "G"
        lat(10) = "D"
        lat(11) = "Đ"
        lat(12) = "E"
        lat(13) = "Ž"
        lat(14) = "Z"
        lat(15) = "I"
        lat(16) = "J"
        lat(17) = "K"
        lat(18) = "L"
        lat(19) = "M"
        lat(20) = "N"
        lat(21) = "O"
        lat(22) = "P"
        lat(23) = "R"
        lat(24) = "S"
        lat(25) = "T"
        lat(26) = "Ć"
        lat(27) = "U"
        lat(28) = "F"
        lat(29) = "H"
        lat(30) = "C"
        lat(31) = "Č"
        lat(32) = "Š"
        lat(33) = "a"
        lat(34) = "b"
        lat(35) = "v"
        lat(36) = "g"
        lat(37) = "d"
        lat(38) = "đ"
        lat(39) = "e"
        lat(40) = "ž"
        lat(41) = "z"
        lat(42) = "i"
        lat(43) = "j"
        lat(44) = "k"
        lat(45) = "l"
        lat(46) = "m"
        lat(47) = "n"
        lat(48) = "o"
        lat(49) = "p"
        lat(50) = "r"
        lat(51) = "s"
        lat(52) = "t"
        lat(53) = "ć"
        lat(54) = "u"
        lat(55) = "f"
        lat(56) = "h"
        lat(57) = "c"
        lat(58) = "č"
        lat(59) = "š"

        ' Each entry pairs with the lat entry at the same index, so both tables must keep the same
        ' order for the swap to be correct.
        cir(0) = "Љ"
        cir(1) = "Њ"
        cir(2) = "Џ"
        cir(3) = "љ"
        cir(4) = "њ"
        cir(5) = "џ"
        cir(6) = "А"
        cir(7) = "Б"
        cir(8) = "В"
        cir(9) = "Г"
        cir(10) = "Д"
        cir(11) = "Ђ"
        cir(12) = "Е"
        cir(13) = "Ж"
        cir(14) = "З"
        cir(15) = "И"
        cir(16) = "Ј"
        cir(17) = "К"
        cir(18) = "Л"
        cir(19) = "М"
        cir(20) = "Н"
        cir(21) = "О"
        cir(22) = "П"
        cir(23) = "Р"
        cir(24) = "С"
        cir(25) = "Т"
        cir(26) = "Ћ"
        cir(27) = "У"
        cir(28) = "Ф"
        cir(29) = "Х"
        cir(30) = "Ц"
        cir(31) = "Ч"
        cir(32) = "Ш"
        cir(33) = "а"
        cir(34) = "б"
        cir(35) = "в"
        cir(36) = "г"
        cir(37) = "д"
        cir(38) = "ђ"
        cir(39) = "е"
        cir(40) = "ж"
        cir(41) = "з"
        cir(42) = "и"
        cir(43) = "ј"
        cir(44) = "к"
        cir(45) = "л"
        cir(46) = "м"
        cir(47) = "н"
        cir(48) = "о"
        cir(49) = "п"
        cir(50) = "р"
        cir(51) = "с"
        cir(52) = "т"
        cir(53) = "ћ"
        cir(54) = "у"
        cir(55) = "ф"
        cir(56) = "х"
        cir(57) = "ц"
        cir(58) = "ч"
        cir(59) = "ш"

        For i As Integer = 0 To 59
            If b = True Then
                ' The first three also in all capitals: "LJ" is "Љ" as well.
                If i < 3 Then tekst = Replace(tekst, UCase(lat(i)), cir(i))
                tekst = Replace(tekst, lat(i), cir(i))
            Else
                ' Going back, each Cyrillic entry is a single character, so the order matters less
                ' here; "Љ" expands to "Lj", and the all-capitals forms such as "LJ" are never
                ' produced.
                tekst = Replace(tekst, cir(i), lat(i))
            End If
        Next
        Return tekst
    End Function
End Class
