Public Class CalendarTests

    '2025 年闰六月：只有闰月里的日子 IsLeap 为 True，月日不变
    <Theory>
    <InlineData(2025, 7, 1, 6, 7, False)>
    <InlineData(2025, 8, 1, 6, 8, True)>
    <InlineData(2025, 9, 1, 7, 10, False)>
    <InlineData(2026, 2, 16, 12, 29, False)>
    Public Sub IsLeapOnlyInsideTheLeapMonth(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal nMonth As Integer, ByVal nDay As Integer, ByVal bLeap As Boolean)
        Dim cClass As New CalendarClass
        cClass.SolarInitDate(y, m, d)
        Assert.Equal(nMonth, cClass.LunarMonth)
        Assert.Equal(nDay, cClass.LunarDay)
        Assert.Equal(bLeap, cClass.IsLeap)
    End Sub

End Class
