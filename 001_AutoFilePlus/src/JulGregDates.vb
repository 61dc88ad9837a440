' Converts yyyymmdd date strings to Julian Day Numbers and back, using the Fliegel–Van Flandern
' integer formulas.
Option Explicit On
Module JulGregDates
    Public Function JDNumFor(ByRef yyyymmdd As String) As Double
        Dim m As Short
        Dim d As Short
        Dim y As Short
        Dim A As Single
        m = CType(Mid(yyyymmdd, 5, 2), Short)
        d = CType(Right(yyyymmdd, 2), Short)
        y = CType(Left(yyyymmdd, 4), Short)
        ' Fix truncates toward zero: January and February give -1, the other months 0.
        A = Fix((m - 14) / 12)
        ' Example: 20000101 gives m=1 and A=-1, so 2483334 + 336 - 51 + 1 - 32075 = 2451545.
        JDNumFor = Int(1461 * (y + 4800 + A) / 4) + Int(367 * (m - 2 - 12 * A) / 12) - Int(3 * Int((y + 4900 + A) / 100) / 4) + d - 32075
    End Function
    Public Function DateFor(ByRef JD As Single) As String
        Dim d As Integer
        Dim A As Integer
        Dim ALPHA As Double
        Dim b As Integer
        Dim c As Integer
        Dim m As Double
        Dim y As Short

        A = CType(JD + 68569, Integer)

        ' b counts whole 400-year blocks of 146097 days, and the next line keeps the day within
        ' that block.
        b = CType(Int((4 * A) / 146097), Integer)
        A = CType(A - Int(((146097 * b) + 3) / 4), Integer)

        c = CType(Int((4000 * (A + 1)) / 1461001), Integer)
        A = CType(A - Int((1461 * c) / 4) + 31, Integer)

        ' ALPHA is a month index where 1 is March.
        ALPHA = Int((80 * A) / 2447)
        d = CType(A - Int((2447 * ALPHA) / 80), Integer)

        ' A is 1 only for ALPHA 11 or 12 (January, February), which moves those months into the
        ' next year.
        A = CType(Int(ALPHA / 11), Integer)

        m = ALPHA + 2 - (12 * A)
        y = CType((100 * (b - 49)) + c + A, Short)
        DateFor = Format(y, "0000") & Format(CInt(m), "00") & Format(d, "00")
    End Function
End Module
