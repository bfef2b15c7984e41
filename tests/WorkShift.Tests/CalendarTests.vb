''' <summary>
''' Checks CalendarClass against fixed dates. It covers conversion from solar to lunar dates and
''' back across 2025's leap sixth month, holiday and solar-term lookups, and the Chinese texts for
''' numbers, days, eras, stem-branch years, zodiac animals, constellations and weekdays. Each test
''' builds its own CalendarClass. Each SolarInitDate or LunarInitDate call replaces the date that
''' the properties read.
''' </summary>
Public Class CalendarTests

    '2025 年闰六月：只有闰月里的日子 IsLeap 为 True；农历换回公历得到原日期
    <Theory>
    <InlineData(2025, 7, 1, 6, 7, False)>
    <InlineData(2025, 8, 1, 6, 8, True)>
    <InlineData(2025, 9, 1, 7, 10, False)>
    <InlineData(2026, 2, 16, 12, 29, False)>
    Public Sub SolarAndLunarConvertBothWaysAcrossTheLeapMonth(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal nMonth As Integer, ByVal nDay As Integer, ByVal bLeap As Boolean)
        Dim cClass As New CalendarClass
        cClass.SolarInitDate(y, m, d)
        ' All four dates fall in lunar year 2025. 2026-02-16 still belongs to its twelfth month.
        Assert.Equal(2025, cClass.LunarYear)
        Assert.Equal(nMonth, cClass.LunarMonth)
        Assert.Equal(nDay, cClass.LunarDay)
        Assert.Equal(bLeap, cClass.IsLeap)

        ' Converting back with the lunar values just asserted checks the round trip. The leap flag
        ' picks between the ordinary and leap sixth months, 6/7 on 2025-07-01 and leap 6/8 on
        ' 2025-08-01.
        cClass.LunarInitDate(2025, nMonth, nDay, bLeap)
        Assert.Equal({y, m, d}, {cClass.SolarYear, cClass.SolarMonth, cClass.SolarDay})
    End Sub

    <Fact>
    Public Sub HolidaysAndSolarTerms()
        Dim cClass As New CalendarClass
        '腊月只有 29 天，廿九即除夕；查询后日期不变
        cClass.SolarInitDate(2026, 2, 16)
        Assert.Equal("除夕", cClass.LunarHoliday)
        Assert.Equal(16, cClass.SolarDay)
        Assert.Equal(29, cClass.LunarDay)
        cClass.SolarInitDate(2026, 2, 15)
        Assert.Equal("", cClass.LunarHoliday)
        cClass.SolarInitDate(2026, 9, 25)
        ' 2026-09-25 is the fifteenth of the eighth lunar month.
        Assert.Equal("中秋节", cClass.LunarHoliday)
        '五月第二个星期日
        cClass.SolarInitDate(2026, 5, 10)
        Assert.Equal("母亲节", cClass.WeekHoliday)
        cClass.SolarInitDate(2026, 5, 3)
        ' 2026-05-03 is May's first Sunday, so it is not a holiday.
        Assert.Equal("", cClass.WeekHoliday)
        cClass.SolarInitDate(2026, 10, 1)
        Assert.StartsWith("国庆节", cClass.SolarHoliday)
        cClass.SolarInitDate(2026, 2, 4)
        Assert.Equal("立春", cClass.LunarTerm)
        cClass.SolarInitDate(2026, 2, 5)
        ' A term is reported only on its own day, not on the days after it.
        Assert.Equal("", cClass.LunarTerm)
    End Sub

    <Fact>
    Public Sub ChineseTexts()
        Dim cClass As New CalendarClass
        ' CNNumber takes text. One 零 marks a gap of zeros, and trailing zeros are dropped: "10005"
        ' gives 一万零五 and "100" gives 一百.
        Assert.Equal("一百零五", cClass.CNNumber("105"))
        Assert.Equal("一百", cClass.CNNumber("100"))
        Assert.Equal("一万零五", cClass.CNNumber("10005"))
        ' Days up to ten take 初, and twenty-one to twenty-nine take 廿.
        Assert.Equal({"初一", "初十", "十一", "二十", "廿一", "三十"}, {1, 10, 11, 20, 21, 30}.Select(Function(d) cClass.CNDayStr(d)))
        Assert.Equal("十一", cClass.CNMonthStr(11))
        Assert.Equal("二零二六", cClass.CNYearStr(2026))

        ' The era text changes at 1911/1912, and 1949, 2000 and 2049 have their own texts.
        Assert.Equal("清朝光绪二十六年", cClass.CNEra(1900))
        Assert.Equal("清朝宣统三年", cClass.CNEra(1911))
        Assert.Equal("中华民国元年", cClass.CNEra(1912))
        Assert.Equal("中华民国三十七年", cClass.CNEra(1948))
        Assert.Equal("中华人民共和国成立了", cClass.CNEra(1949))
        Assert.Equal("千禧年", cClass.CNEra(2000))
        Assert.Equal("中华人民共和国成立一百周年", cClass.CNEra(2049))

        Assert.Equal("丙午", cClass.LunarGanZhi(2026))
        Assert.Equal("甲子", cClass.LunarGanZhi(1984))
        Assert.Equal("马", cClass.YearAttribute(2026))
        Assert.Equal({"双鱼", "白羊", "射手", "摩蝎", "摩蝎", "水瓶"},
                     {"3/20", "3/21", "12/21", "12/22", "1/19", "1/20"}.Select(Function(s) cClass.Constellation(s.Split("/"c)(0), s.Split("/"c)(1))))
        cClass.SolarInitDate(2026, 2, 15)
        Assert.Equal("星期日", cClass.CNWeekDayStr)
    End Sub

End Class
