' Converts between Gregorian (solar) dates and Chinese lunar dates for lunar years 1900 to 2049,
' and reports holidays, solar terms and Chinese text forms for the date it holds. The constructor
' fills the packed lunar tables, the term offsets and the holiday lists. SolarInitDate or
' LunarInitDate must run before any property is read: each sets every solar and lunar field, the
' leap flag and mvarDate, which the properties then read. Both count days from the same fixed base
' date, and the bit-reading helpers decode each lunar year's month lengths and leap month from
' LunarInfo. The remaining helpers format numbers, eras, cyclic year names, zodiac animals and
' star signs as Chinese text.
Option Strict Off
Option Explicit On

Public Class CalendarClass
    Private mvarSolarYear As Integer
    Private mvarSolarMonth As Integer
    Private mvarSolarDay As Integer
    Private mvarLunarYear As Integer
    Private mvarLunarMonth As Integer
    Private mvarLunarDay As Integer
    Private mvarIsLeap As Boolean
    ''' <summary>
    ''' The solar date as a Date with no time part; weekday, solar term and week-holiday lookups all
    ''' read it.
    ''' </summary>
    Private mvarDate As Date
    Private ReadOnly SolarMonthDays
    ''' <summary>
    ''' One packed Integer per lunar year, indexed by year minus 1900: the low 4 bits give the leap
    ''' month, bit 0x10000 gives the leap month's length, and bits 0x8000 down to 0x10 give months 1
    ''' to 12.
    ''' </summary>
    Private ReadOnly LunarInfo(150) As Integer
    ''' <summary>
    ''' Total days in each lunar year, indexed by year minus 1900, so the year loops can subtract or
    ''' add a whole year in one step.
    ''' </summary>
    Private ReadOnly LunarYearDays(150) As Integer
    Private ReadOnly mvarLunarGan
    Private ReadOnly mvarLunarZhi
    Private ReadOnly mvarLunarAnimals
    Private ReadOnly mvarLunarTerm
    ''' <summary>
    ''' Minute offsets of the 24 solar terms within a year, in the same order as mvarLunarTerm;
    ''' LunarTerm adds them to a per-year base.
    ''' </summary>
    Private ReadOnly mvarLunarTermInfo
    ''' <summary>
    ''' Digit characters for CNDayStr, indexed by d Mod 10; index 0 holds 日.
    ''' </summary>
    Private ReadOnly nStr1
    ''' <summary>
    ''' Tens prefixes for CNDayStr, indexed by d \ 10, so days 1 to 9 take 初 and days 21 to 29 take
    ''' 廿.
    ''' </summary>
    Private ReadOnly nStr2
    Private ReadOnly MonthName


    ''' <summary>
    ''' One fixed-date solar holiday. Names that share a date are joined by spaces in a single
    ''' entry.
    ''' </summary>
    Private Structure SolarHolidayStruct
        Dim Month As Integer
        Dim Day As Integer
        Dim Recess As Integer
        Dim HolidayName As String
    End Structure

    Private Structure LunarHolidayStruct
        Dim Month As Integer
        Dim Day As Integer
        Dim Recess As Integer
        Dim HolidayName As String
    End Structure

    ''' <summary>
    ''' A holiday given as the Nth occurrence of a weekday in a month, where WeekDay uses
    ''' Weekday()'s numbering with Sunday as 1.
    ''' </summary>
    Private Structure WeekHolidayStruct
        Dim Month As Integer
        Dim WeekAtMonth As Integer
        Dim WeekDay As Integer
        Dim HolidayName As String
    End Structure

    Private ReadOnly SolarHolidayInfo() As SolarHolidayStruct
    Private ReadOnly LunarHolidayInfo() As LunarHolidayStruct
    Private ReadOnly WeekHolidayInfo() As WeekHolidayStruct

    Sub New()

        Dim i As Integer
        Dim TmpN As Integer

        ' Packed per-year values for lunar years from 1900 onward, in year order; the bit helpers
        ' read them only through LunarInfo.
        Dim TmpArray() As Object =
            {1067992, 1067744, 1090928, 1070293, 1102432, 1104208, 1140052, 1070752, 1088208, 1070546,
             1067744, 1090998, 1090768, 1102416, 1167957, 1094976, 1103520, 1093026, 1086896, 1132919,
             1067376, 1090736, 1094837, 1075792, 1076544, 1157972, 1059680, 1086832, 1069810, 1067376,
             1074534, 1103008, 1108560, 1076885, 1071824, 1059680, 1148643, 1086176, 1165527, 1100112,
             1103008, 1169574, 1094992, 1070752, 1156532, 1058256, 1086160, 1102514, 1091920, 1094999,
             1076384, 1094992, 1135445, 1068448, 1091024, 1131891, 1069776, 1092008, 1108304, 1075872,
             1093286, 1092432, 1067872, 1092324, 1090928, 1069664, 1110627, 1104208, 1071959, 1070752,
             1087184, 1068501, 1067728, 1090768, 1103060, 1102416, 1103192, 1094976, 1095072, 1152422,
             1086896, 1067440, 1091956, 1090736, 1094266, 1075792, 1076544, 1093446, 1092448, 1086832,
             1067765, 1067376, 1074352, 1078435, 1108560, 1076056, 1070528, 1092448, 1087189, 1086176,
             1100128, 1104212, 1103008, 1104464, 1078610, 1070752, 1092535, 1058256, 1086160, 1100469,
             1091920, 1094816, 1096356, 1092944, 1070553, 1067936, 1090992, 1134966, 1069744, 1091888,
             1079636, 1075872, 1092944, 1071954, 1067872, 1091302, 1090784, 1102432, 1108581, 1103152,
             1071776, 1078947, 1087184, 1067991, 1067728, 1090768, 1167542, 1102416, 1103136, 1105221,
             1095072, 1070800, 1070514, 1067440, 1090935, 1090736, 1092176, 1159765, 1076512, 1093024}

        ' Copies 150 values, indices 0 to 149, into the Integer array. Option Strict Off lets each
        ' Object element convert implicitly.
        For i = 0 To 149
            LunarInfo(i) = TmpArray(i)
        Next i

        TmpArray = New Object() {384, 354, 355, 383, 354, 355, 384, 354, 355, 384, 354, 384, 354, 354, 384, 354, 355, 384, 355, 384, 354, 354, 384, 354, 354, 385, 354, 355, 384, 354, 383, 354, 355, 384, 355, 354, 384, 354, 384, 354, 354, 384, 355, 354, 385, 354, 354, 384, 354, 384, 354, 355, 384, 354, 355, 384, 354, 383, 355, 354, 384, 355, 354, 384, 355, 353, 384, 355, 384, 354, 355, 384, 354, 354, 384, 354, 384, 354, 355, 384, 355, 354, 384, 354, 384, 354, 354, 384, 355, 355, 384, 354, 354, 383, 355, 384, 354, 355, 384, 354, 354, 384, 354, 355, 384, 354, 385, 354, 354, 384, 354, 354, 384, 355, 384, 354, 355, 384, 354, 354, 384, 354, 355, 384, 354, 384, 354, 354, 384, 355, 354, 384, 355, 384, 354, 354, 384, 354, 354, 384, 355, 355, 384, 354, 384, 354, 354, 384, 354, 355}

        For i = 0 To 149
            LunarYearDays(i) = TmpArray(i)
        Next i

        ' Month lengths for a non-leap year, indexed by month minus 1; SolarDays handles February
        ' separately.
        SolarMonthDays = New Object() {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        mvarLunarGan = New Object() {"甲", "乙", "丙", "丁", "戊", "己", "庚", "辛", "壬", "癸"}
        mvarLunarZhi = New Object() {"子", "丑", "寅", "卯", "辰", "巳", "午", "未", "申", "酉", "戌", "亥"}
        mvarLunarAnimals = New Object() {"鼠", "牛", "虎", "兔", "龙", "蛇", "马", "羊", "猴", "鸡", "狗", "猪"}
        mvarLunarTerm = New Object() {"小寒", "大寒", "立春", "雨水", "惊蛰", "春分", "清明", "谷雨", "立夏", "小满", "芒种", "夏至", "小暑", "大暑", "立秋", "处暑", "白露", "秋分", "寒露", "霜降", "立冬", "小雪", "大雪", "冬至"}
        mvarLunarTermInfo = New Object() {0, 21208, 42467, 63836, 85337, 107014, 128867, 150921, 173149, 195551, 218072, 240693, 263343, 285989, 308563, 331033, 353350, 375494, 397447, 419210, 440795, 462224, 483532, 504758}

        nStr1 = New Object() {"日", "一", "二", "三", "四", "五", "六", "七", "八", "九", "十"}
        nStr2 = New Object() {"初", "十", "廿", "卅", "　"}

        MonthName = New Object() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}


        ' A flat list in groups of four: month, day, recess flag, name. Each group must stay
        ' complete, or every field after it shifts out of place.
        Dim SHoliday() As Object =
            {1, 1, 1, "元旦",
             2, 2, 0, "世界湿地日",
             2, 10, 0, "国际气象节",
             2, 14, 0, "情人节",
             2, 28, 0, "世界居住条件调查日",
             3, 1, 0, "国际海豹日",
             3, 3, 0, "国际爱耳日",
             3, 5, 0, "青年志愿者服务日",
             3, 8, 0, "国际妇女节",
             3, 12, 0, "中国植树节",
             3, 14, 0, "国际警察日",
             3, 15, 0, "消费者权益日",
             3, 17, 0, "国际航海日 中国国医节",
             3, 21, 0, "世界森林日 世界睡眠日",
             3, 22, 0, "世界水日",
             3, 23, 0, "世界气象日",
             3, 24, 0, "世界防治结核病日",
             4, 1, 0, "愚人节",
             4, 4, 0, "世界抗癌日",
             4, 7, 0, "世界卫生日",
             4, 21, 0, "全国企业家活动日",
             4, 22, 0, "世界地球日",
             4, 26, 0, "世界知识产权日",
             5, 1, 1, "国际劳动节",
             5, 3, 0, "世界哮喘日",
             5, 4, 0, "中国青年节",
             5, 8, 0, "世界红十字日",
             5, 12, 0, "国际护士节",
             5, 15, 0, "国际家庭日",
             5, 17, 0, "世界电信日",
             5, 18, 0, "国际博物馆日",
             5, 20, 0, "全国学生营养日",
             5, 23, 0, "国际牛奶日",
             5, 31, 0, "世界无烟日",
             6, 1, 1, "国际儿童节",
             6, 5, 0, "世界环境日",
             6, 6, 0, "全国爱眼日",
             6, 17, 0, "世界防治荒漠化和干旱日",
             6, 23, 0, "国际奥林匹克日",
             6, 25, 0, "全国土地日",
             6, 26, 0, "国际禁毒日",
             7, 1, 1, "建党节 香港回归纪念 国际建筑日",
             7, 2, 0, "国际体育记者日",
             7, 7, 0, "中国人民抗日战争纪念日",
             7, 11, 0, "世界人口日",
             7, 28, 0, "第一次世界大战爆发日",
             8, 1, 0, "中国人民解放军建军节",
             8, 6, 0, "国际电影节",
             8, 8, 0, "中国男子节",
             8, 15, 0, "日本正式宣布无条件投降日",
             8, 26, 0, "全国律师咨询日",
             9, 8, 0, "国际扫盲日",
             9, 9, 0, "毛泽东逝世纪念日",
             9, 10, 0, "中国教师节",
             9, 16, 0, "国际臭氧层保护日 中国脑健康日",
             9, 18, 0, "九·一八事变纪念日",
             9, 20, 0, "全国爱牙日",
             9, 21, 0, "世界停火日",
             9, 27, 0, "世界旅游日",
             9, 28, 0, "孔子诞辰",
             10, 1, 1, "国庆节 国际音乐日 国际老年人日",
             10, 4, 0, "世界动物日",
             10, 5, 0, "世界教师日",
             10, 8, 0, "全国高血压日 世界视觉日",
             10, 9, 0, "世界邮政日",
             10, 10, 0, "世界精神卫生日",
             10, 14, 0, "世界标准日",
             10, 15, 0, "国际盲人节",
             10, 16, 0, "世界粮食节",
             10, 17, 0, "世界消除贫困日",
             10, 22, 0, "世界传统医药日",
             10, 24, 0, "联合国日 世界发展新闻日",
             10, 28, 0, "中国男性健康日",
             10, 29, 0, "国际生物多样性日",
             10, 31, 0, "世界勤俭日",
             11, 8, 0, "中国记者日",
             11, 9, 0, "消防宣传日",
             11, 14, 0, "世界糖尿病日",
             11, 17, 0, "国际大学生节",
             11, 21, 0, "世界电视日 世界问候日",
             11, 25, 0, "国际消除对妇女的暴力日",
             12, 1, 0, "世界艾滋病日",
             12, 3, 0, "世界残疾人日",
             12, 4, 0, "全国法制宣传日",
             12, 5, 0, "国际志愿人员日 世界弱能人士日",
             12, 7, 0, "国际民航日",
             12, 9, 0, "世界足球日",
             12, 10, 0, "世界人权日",
             12, 11, 0, "世界防治哮喘日",
             12, 12, 0, "西安事变纪念日",
             12, 13, 0, "南京大屠杀纪念日",
             12, 15, 0, "世界强化免疫日",
             12, 20, 0, "澳门回归纪念日",
             12, 21, 0, "国际篮球日",
             12, 24, 0, "平安夜",
             12, 25, 0, "圣诞节",
             12, 26, 0, "毛泽东诞辰纪念日",
             12, 29, 0, "国际生物多样性日"}

        ' TmpN is the element count, so TmpN / 4 is the number of holidays. For example, 8 groups
        ' give 32 elements and 8 entries.
        TmpN = UBound(SHoliday) + 1
        ReDim SolarHolidayInfo((TmpN / 4))

        ' Entry i takes elements 4i to 4i+3. Entry 1, for instance, takes elements 4 to 7.
        For i = 0 To (TmpN / 4) - 1
            SolarHolidayInfo(i).Month = SHoliday((i * 4))
            SolarHolidayInfo(i).Day = SHoliday((i * 4) + 1)
            SolarHolidayInfo(i).Recess = SHoliday((i * 4) + 2)
            SolarHolidayInfo(i).HolidayName = SHoliday((i * 4) + 3)
        Next i

        ' Lunar holidays in the same four-field layout, where month and day are lunar values.
        Dim LHoliday() As Object =
            {1, 1, 1, "春节",
             1, 15, 0, "元宵节",
             5, 5, 0, "端午节",
             7, 7, 0, "七夕情人节",
             8, 15, 0, "中秋节",
             9, 9, 0, "重阳节",
             12, 8, 0, "腊八节",
             12, 23, 0, "小年"}
        TmpN = UBound(LHoliday) + 1
        ReDim LunarHolidayInfo((TmpN / 4))

        For i = 0 To (TmpN / 4) - 1
            LunarHolidayInfo(i).Month = LHoliday((i * 4))
            LunarHolidayInfo(i).Day = LHoliday((i * 4) + 1)
            LunarHolidayInfo(i).Recess = LHoliday((i * 4) + 2)
            LunarHolidayInfo(i).HolidayName = LHoliday((i * 4) + 3)
        Next i

        ' Groups of four: month, week of the month (1 for the first seven days), weekday (Sunday =
        ' 1), name. For example, 5, 2, 1 matches the second Sunday of the fifth month.
        Dim WHoliday() As Object =
            {1, 1, 1, "黑人日",
             4, 3, 1, "世界儿童日",
             5, 2, 1, "母亲节",
             5, 3, 1, "全国助残日",
             6, 3, 1, "父亲节",
             7, 1, 7, "国际合作节",
             9, 2, 3, "国际和平日",
             9, 3, 7, "全国国防教育日",
             9, 4, 1, "国际聋人节",
             10, 1, 2, "国际住房日",
             10, 1, 4, "国际减轻自然灾害日",
             10, 2, 5, "世界爱眼日",
             11, 4, 5, "感恩节"}

        TmpN = UBound(WHoliday) + 1
        ReDim WeekHolidayInfo((TmpN / 4))

        For i = 0 To (TmpN / 4) - 1
            WeekHolidayInfo(i).Month = WHoliday((i * 4))
            WeekHolidayInfo(i).WeekAtMonth = WHoliday((i * 4) + 1)
            WeekHolidayInfo(i).WeekDay = WHoliday((i * 4) + 2)
            WeekHolidayInfo(i).HolidayName = WHoliday((i * 4) + 3)
        Next i

    End Sub


    ''' <summary>
    ''' Returns the total length of lunar year y from the precomputed table; y must be in the range
    ''' 1900 to 2049.
    ''' </summary>
    Private Function LYearDays(ByVal y As Integer) As Integer
        LYearDays = LunarYearDays(y - 1900)
    End Function

    ''' <summary>
    ''' Month m is tested against bit 0x10000 &gt;&gt; m, so month 1 reads 0x8000 and month 12 reads
    ''' 0x10. A set bit gives 30 days and a clear bit gives 29. The leap month is not covered here;
    ''' LeapDays handles it.
    ''' </summary>
    Private Function LMonthDays(ByVal y As Integer, ByVal m As Integer) As Integer
        If (LunarInfo(y - 1900) And &H1000FFFF And (65536 >> m)) Then
            LMonthDays = 30
        Else
            LMonthDays = 29
        End If
    End Function

    ''' <summary>
    ''' Returns 0 when the year has no leap month. Otherwise bit 0x10000 chooses between 30 and 29
    ''' days.
    ''' </summary>
    Private Function LeapDays(ByVal y As Integer) As Integer

        If (LeapMonth(y)) Then
            If (LunarInfo(y - 1900) And &H10000) Then
                LeapDays = 30
            Else
                LeapDays = 29
            End If
        Else
            LeapDays = 0
        End If
    End Function

    ''' <summary>
    ''' The low four bits hold the number of the month that has a leap copy. A result of 0 means the
    ''' year has none.
    ''' </summary>
    Private Function LeapMonth(ByVal y As Integer) As Integer
        LeapMonth = LunarInfo(y - 1900) And &HF


    End Function


    ''' <summary>
    ''' February gets 29 days when y is divisible by 4 and 28 otherwise. Every other month comes
    ''' from SolarMonthDays.
    ''' </summary>
    Private Function SolarDays(ByVal y As Integer, ByVal m As Integer) As Integer

        If ((y Mod 4) = 0) Then
            If (m = 2) Then
                SolarDays = 29
            Else
                SolarDays = SolarMonthDays(m - 1)
            End If
        Else
            If (m = 2) Then
                SolarDays = 28
            Else
                SolarDays = SolarMonthDays(m - 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Sets the solar fields from y, m and d, then derives the lunar date. The day count since the
    ''' base date is used up whole lunar years first, then months, and the remainder is the lunar
    ''' day. New Date throws for an invalid solar date.
    ''' </summary>
    Public Sub SolarInitDate(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer)

        Dim i As Integer
        Dim tmp As Integer
        Dim Leap As Integer
        mvarDate = New Date(y, m, d)
        mvarSolarYear = y
        mvarSolarMonth = m
        mvarSolarDay = d


        tmp = 0
        Leap = 0

        Dim TmpDay As Integer
        Dim BaseDate As Date
        BaseDate = New Date(1900, 1, 30)
        ' TmpDay ends up 1-based: the day after the base date gives 1. The date must lie after the
        ' base date and within the lunar years covered by the tables.
        TmpDay = mvarDate.Subtract(BaseDate).Days

        '-----------------------计算年--------------

        For i = 1900 To 2049
            ' Subtracting a full year and stopping once TmpDay < 1 leaves i at the year that
            ' contains the date. For example, TmpDay = 10 in a 384-day year gives -374 and stops
            ' at that year.
            tmp = Me.LYearDays(i)
            TmpDay = TmpDay - tmp

            If (TmpDay < 1) Then Exit For
        Next i

        ' Adds back the year that overshot, so TmpDay becomes the 1-based day within lunar year i
        ' (10 in the example above).
        TmpDay = TmpDay + tmp

        mvarLunarYear = i

        '-----------------------计算月--------------
        Leap = LeapMonth(i) '获取闰月

        ' The month loop works like the year loop, but stops at TmpDay <= 0. The last day of a
        ' month therefore stays in that month: a remainder of exactly 30 in a 30-day month gives
        ' day 30.
        mvarIsLeap = False
        i = 1

        Do
            ' A leap month follows the regular month of the same number. With Leap = 4, the first
            ' time i reaches 5 it steps back to 4, sets mvarIsLeap and subtracts the leap month's
            ' length. The increment below then brings i to 5 with mvarIsLeap True, so the leap
            ' month is counted once, and month 5 clears the flag: it is True only inside the leap
            ' month.
            If (Leap > 0) And ((i) = (Leap + 1)) And (mvarIsLeap = False) Then

                mvarIsLeap = True
                i = i - 1
                tmp = LeapDays(mvarLunarYear)

            Else
                mvarIsLeap = False
                tmp = LMonthDays(mvarLunarYear, i)
            End If


            TmpDay = TmpDay - tmp
            If (TmpDay <= 0) Then
                Exit Do
            End If
            i = i + 1
        Loop While i <= 12

        ' Restores the length of the month that overshot, which leaves the 1-based lunar day.
        TmpDay = TmpDay + tmp

        mvarLunarMonth = i
        mvarLunarDay = TmpDay


    End Sub


    ''' <summary>
    ''' Does the reverse of SolarInitDate. It sums the days of all whole lunar years before y, then
    ''' the months before m, then d, and adds the total to the base date. LeapFlag only matters when
    ''' m is the leap month of year y.
    ''' </summary>
    Public Sub LunarInitDate(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, Optional ByVal LeapFlag As Boolean = False)

        Dim i As Integer
        Dim Leap As Integer
        Dim tmp As Integer
        Dim TmpDay As Integer

        mvarLunarYear = y
        mvarLunarMonth = m
        mvarLunarDay = d

        TmpDay = 0

        '-----------------------计算年--------------
        For i = 1900 To y - 1
            ' Adds each full lunar year from 1900 up to y - 1. For y = 1900 the loop does not run
            ' and the sum is 0.
            tmp = LunarYearDays(i - 1900)
            TmpDay = TmpDay + tmp
        Next i

        '-----------------------计算月--------------
        Leap = LeapMonth(y) '获取闰月

        ' The leap flag is kept only when m actually has a leap copy this year; otherwise it is
        ' cleared, whatever the caller passed.
        If (m = Leap) Then
            mvarIsLeap = LeapFlag
        Else
            mvarIsLeap = False
        End If

        ' When the month comes before the leap month, or the year has none, only the regular
        ' months 1 to m-1 come earlier in the year.
        If (m < Leap) Or (Leap = 0) Then
            For i = 1 To m - 1
                tmp = LMonthDays(y, i)
                TmpDay = TmpDay + tmp
            Next i
        Else
            ' Example with Leap = 4: regular month 5 adds months 1 to 4 plus the leap month, while
            ' regular month 4 adds only months 1 to 3, because m > Leap is false.
            If (mvarIsLeap = False) Then
                For i = 1 To m - 1
                    tmp = LMonthDays(y, i)
                    TmpDay = TmpDay + tmp
                Next i
                If (m > Leap) Then
                    tmp = LeapDays(y)
                    TmpDay = TmpDay + tmp
                End If
            Else
                ' Example with Leap = 4: leap month 4 comes after regular month 4, so months 1 to
                ' 4 are all added before d.
                For i = 1 To m
                    tmp = LMonthDays(y, i)
                    TmpDay = TmpDay + tmp
                Next i
            End If
        End If

        ' Adding d counts day 1 as one day after the preceding months, matching the 1-based count
        ' in SolarInitDate.
        TmpDay = TmpDay + d

        ' Converts the day total back to a solar date from the same base as SolarInitDate, so the
        ' two methods reverse each other.
        mvarDate = DateAdd("d", TmpDay, #1/30/1900#)
        mvarSolarYear = Year(mvarDate)
        mvarSolarMonth = Month(mvarDate)
        mvarSolarDay = DateAndTime.Day(mvarDate)

    End Sub


    ''' <summary>
    ''' Returns the name of the solar term that falls on mvarDate, or an empty string if none does.
    ''' Each term moment is a fixed starting moment plus a per-year step times the years since 1900,
    ''' plus that term's minute offset.
    ''' </summary>
    Public ReadOnly Property LunarTerm As String
        Get


            Dim minuteDate As Date
            Dim zero As Date
            Dim minutes As Double
            zero = New Date(1900, 1, 6, 2, 5, 0)

            Dim y As Integer
            Dim TempString As String
            y = Me.mvarSolarYear
            TempString = ""

            For i As Integer = 1 To 24
                ' The year comes from the solar year, not the lunar year. The 24 terms are checked
                ' in order, and the first match wins.
                minutes = 525948.766 * (y - 1900) + mvarLunarTermInfo(i - 1)
                minuteDate = DateAdd(DateInterval.Minute, minutes, zero)

                ' mvarDate has no time part, so a difference from 0 down to above -86400 seconds
                ' means the term moment falls on that same calendar day, its first hour included.
                If (DateDiff(DateInterval.Second, minuteDate, mvarDate) > -86400) And _
                   (DateDiff(DateInterval.Second, minuteDate, mvarDate) <= 0) Then
                    TempString = mvarLunarTerm(i - 1)
                    Exit For
                End If
            Next

            LunarTerm = TempString
        End Get
    End Property

    '  月节 - WeekHoliday : Return a string
    ' 只输出最后一个节日
    Public ReadOnly Property WeekHoliday As String
        Get


            ' Every entry is checked and a later match overwrites an earlier one, so when two
            ' entries match, the one further down the list is returned.
            Dim i As Integer
            Dim tmpString As String
            Dim tmpInt As Integer
            Dim tmpWeekDay As Integer
            tmpString = ""
            tmpInt = UBound(WeekHolidayInfo)

            For i = 0 To tmpInt
                If (WeekHolidayInfo(i).Month = mvarSolarMonth) Then
                    tmpWeekDay = Weekday(mvarDate)
                    If (WeekHolidayInfo(i).WeekDay = tmpWeekDay) Then
                        ' Day d falls in week (d - 1) \ 7 + 1. Days 1 to 7 give week 1, and day 10
                        ' gives 9 \ 7 + 1 = 2.
                        If (((mvarSolarDay - 1) \ 7) + 1 = WeekHolidayInfo(i).WeekAtMonth) Then
                            tmpString = WeekHolidayInfo(i).HolidayName
                        End If
                    End If
                End If
            Next i
            WeekHoliday = tmpString
        End Get
    End Property

    ''' <summary>
    ''' Looks up the lunar month and day in LunarHolidayInfo and returns the first match or an empty
    ''' string. The last day of lunar month 12 is found by checking the next day instead.
    ''' </summary>
    Public ReadOnly Property LunarHoliday As String
        Get


            Dim i As Integer
            Dim tmpString As String
            Dim tmpInt As Integer
            tmpString = ""
            tmpInt = UBound(LunarHolidayInfo)

            ' Month 12 can end on day 29 or day 30, so the last day is found by checking whether
            ' the next day falls in a new lunar year. For these two days the table is not searched
            ' at all.
            If mvarLunarMonth = 12 And (mvarLunarDay = 29 Or mvarLunarDay = 30) Then
                Dim tmpLYear As Integer
                Dim tmpDate As Date
                Dim tmpNextDay As Date


                tmpLYear = mvarLunarYear
                tmpDate = mvarDate
                ' SolarInitDate overwrites every field, so the second call with the saved date is
                ' needed to restore the object's state. Any exception between the two calls would
                ' leave the next day's values in place.
                tmpNextDay = mvarDate.AddDays(1)
                SolarInitDate(Year(tmpNextDay), Month(tmpNextDay), DateAndTime.Day(tmpNextDay))
                If tmpLYear = mvarLunarYear - 1 Then
                    tmpString = "除夕"
                End If
                SolarInitDate(Year(tmpDate), Month(tmpDate), DateAndTime.Day(tmpDate))

            Else

                ' The first entry matching both lunar month and lunar day is returned. The leap
                ' flag is not compared.
                For i = 0 To tmpInt
                    If (LunarHolidayInfo(i).Month = mvarLunarMonth) And (LunarHolidayInfo(i).Day = mvarLunarDay) Then
                        tmpString = LunarHolidayInfo(i).HolidayName
                        Exit For
                    End If
                Next i
            End If

            LunarHoliday = tmpString
        End Get
    End Property

    ''' <summary>
    ''' Returns the first entry matching the solar month and day, or an empty string.
    ''' </summary>
    Public ReadOnly Property SolarHoliday As String
        Get
            Dim i As Integer
            Dim tmpString As String
            Dim tmpInt As Integer

            tmpString = ""
            tmpInt = UBound(SolarHolidayInfo)
            For i = 0 To tmpInt
                If (SolarHolidayInfo(i).Month = mvarSolarMonth) And (SolarHolidayInfo(i).Day = mvarSolarDay) Then
                    tmpString = SolarHolidayInfo(i).HolidayName
                    Exit For
                End If

            Next i

            SolarHoliday = tmpString
        End Get
    End Property


    ' mvarIsLeap - Read Only ： Return if the lunar date is leap
    Public ReadOnly Property IsLeap As Boolean
        Get
            IsLeap = mvarIsLeap
        End Get
    End Property


    ' mvarLunarDay - Read Only ： Return  the lunar day now
    Public ReadOnly Property LunarDay As Integer
        Get
            LunarDay = mvarLunarDay
        End Get
    End Property


    ' mvarLunarMonth - Read Only ： Return  the lunar Month now
    Public ReadOnly Property LunarMonth As Integer
        Get
            LunarMonth = mvarLunarMonth
        End Get

    End Property


    ' mvarLunarYear - Read Only ： Return  the lunar Year now
    Public ReadOnly Property LunarYear As Integer
        Get
            LunarYear = mvarLunarYear
        End Get

    End Property

    ' SolarWeekDay - Read Only ： Return  the solar weekday
    Public ReadOnly Property SolarWeekDay As Integer
        Get


            ' Uses Weekday()'s default numbering, so Sunday is 1 and Saturday is 7.
            SolarWeekDay = Weekday(mvarDate)
        End Get

    End Property

    ' mvarSolarDay - Read Only ： Return  the Solar Day now
    Public ReadOnly Property SolarDay As Integer
        Get
            SolarDay = mvarSolarDay
        End Get
    End Property

    ' mvarSolarMonth - Read Only ： Return  the solar Month now
    Public ReadOnly Property SolarMonth As Integer
        Get
            SolarMonth = mvarSolarMonth
        End Get

    End Property


    ' mvarSolarYear - Read Only ： Return  the solar Year now
    Public ReadOnly Property SolarYear As Integer
        Get
            SolarYear = mvarSolarYear
        End Get

    End Property


#Region " My Useful Functions "

    ''' <summary>
    ''' Compares y, m and d with the system's current date; the held date is not used.
    ''' </summary>
    Public Function IsToday(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Boolean
        If Year(Today) = y And _
           Month(Today) = m And _
           DateAndTime.Day(Today) = d Then

            IsToday = True

        Else
            IsToday = False
        End If
    End Function

    '---计算中文大写年号
    Public Function CNEra(ByVal y As Integer) As String

        ' Maps a solar year to a Chinese era label. Each era's first year is written as 元年, and
        ' later years are counted from it. From 1949 on, the count is years since 1949 followed by
        ' 周年.
        If (y < 1875) Then
            CNEra = "未知"

        ElseIf (y <= 1908) Then    ' 清 - 光绪
            CNEra = "清朝光绪"
            If (y = 1875) Then
                CNEra = CNEra & "元年"
            Else
                ' Counts the year from 1874. For example, 1900 gives CNNumber("26"), which yields
                ' 清朝光绪二十六年.
                CNEra = CNEra & CNNumber(CStr(y - 1874)) & "年"
            End If

        ElseIf (y <= 1911) Then   ' 清 - 宣统
            CNEra = "清朝宣统"
            If (y = 1909) Then
                CNEra = CNEra & "元年"
            Else
                ' For example, 1910 gives 1910 - 1909 + 1 = 2, which yields 清朝宣统二年.
                CNEra = CNEra & CNNumber(CStr(y - 1909 + 1)) & "年"
            End If

        ElseIf (y < 1949) Then         ' 民国  1912 - 1948

            CNEra = "中华民国"
            If (y = 1912) Then
                CNEra = CNEra & "元年"
            Else
                ' For example, 1920 gives 9, which yields 中华民国九年.
                CNEra = CNEra & CNNumber(CStr(y - 1912 + 1)) & "年"
            End If

        Else
            CNEra = "中华人民共和国成立"
            If (y = 1949) Then
                CNEra = CNEra & "了"
            ElseIf (y = 2000) Then
                CNEra = "千禧年"
            Else
                ' Year 2000 is handled by the branch above it. Other years give an anniversary
                ' count: for example, 2009 gives 60, which yields 中华人民共和国成立六十周年.
                CNEra = CNEra & CNNumber(CStr(y - 1949)) & "周年"
            End If


        End If

    End Function

    ' 农历轮回第一年，甲子年
    ' 1864 是农历轮回的甲子年
    Public Function LunarGanZhi(ByVal num As Integer) As String
        Dim IndexNum As Integer
        ' The cycle repeats every 60 years from 1864. Stem and branch come from the same index,
        ' Mod 10 and Mod 12. For example, 1900 gives 36, which yields 庚 and 子. num should be at
        ' least 1864 so that Mod stays non-negative.
        IndexNum = (num - 1864) Mod 60

        LunarGanZhi = mvarLunarGan(IndexNum Mod 10) & mvarLunarZhi(IndexNum Mod 12)
    End Function


    '---计算指定日期的属相
    Public Function YearAttribute(ByVal y As Integer) As String
        ' Animals repeat every 12 years, with 1900 at index 0 (鼠). For example, 1901 gives index 1
        ' (牛).
        YearAttribute = mvarLunarAnimals((y - 1900) Mod 12)
    End Function

    '---将字符串译成中文汉字
    Public Function CNNumber(ByVal Dxs As String) As String
        Dim Ds As String
        Dim Df As String
        Dim G As Integer
        Dim I As Integer
        ' Converts a string of digits into Chinese numerals with place units. Blank or all-space
        ' input gives an empty string.
        If (Trim(Dxs) = "") Then
            CNNumber = ""
            Exit Function
        End If

        Df = ""
        G = Len(Trim(Dxs))

        For I = 1 To G
            Ds = Right(Trim(Dxs), I)
            Ds = Left(Ds, 1)
            Ds = Converts(Ds)
            Select Case I
                Case 1
                    If Ds = "零" Then
                        Ds = ""
                    Else
                        Ds = Ds & ""
                    End If
                Case 2
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "十"
                    End If
                Case 3
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "百"
                    End If
                Case 4
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "千"
                    End If
                ' At positions 5 and 9 a zero digit still emits 万 or 亿, so the group unit is kept
                ' even when its leading digit is zero. Inputs longer than nine digits match no
                ' case, and those digits get no unit.
                Case 5
                    If Ds = "零" Then
                        Ds = "万"
                    Else
                        Ds = Ds & "万"
                    End If
                Case 6
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "十"
                    End If
                Case 7
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "百"
                    End If
                Case 8
                    If Ds = "零" Then
                        Ds = "零"
                    Else
                        Ds = Ds & "千"
                    End If
                Case 9
                    If Ds = "零" Then
                        Ds = "亿"
                    Else
                        Ds = Ds & "亿"
                    End If
            End Select

            Dim Lst As String
            Lst = Left(Trim(Df), 1)
            ' A 零 is added only when the text built so far is not empty and does not already start
            ' with 零, 万 or 亿, so runs of zeros collapse to one and trailing zeros add none. Example:
            ' "105" becomes 五, then 零五, then 一百零五; "100" becomes 一百.
            If (Ds = "零") Then
                Select Case Lst
                    Case "零", ""
                        Df = Df
                    Case "万"
                        Df = Df

                    Case "亿"
                        Df = Df

                    Case Else

                        Df = Ds & Df
                End Select
            Else
                Df = Ds & Df

            End If

        Next I
        CNNumber = Df
    End Function

    ''' <summary>
    ''' Maps one digit character to its Chinese numeral. Val reads the character, so a non-digit
    ''' reads as 0 and becomes 零.
    ''' </summary>
    Private Function Converts(ByVal NumStr As String) As String
        Dim tmp As Double
        Converts = ""
        tmp = Val(NumStr)
        If (tmp = 0) Then
            Converts = "零"
        ElseIf (tmp = 1) Then
            Converts = "一"
        ElseIf (tmp = 2) Then
            Converts = "二"
        ElseIf (tmp = 3) Then
            Converts = "三"
        ElseIf (tmp = 4) Then
            Converts = "四"
        ElseIf (tmp = 5) Then
            Converts = "五"
        ElseIf (tmp = 6) Then
            Converts = "六"
        ElseIf (tmp = 7) Then
            Converts = "七"
        ElseIf (tmp = 8) Then
            Converts = "八"
        ElseIf (tmp = 9) Then
            Converts = "九"


        End If
    End Function


    '---计算指定日期的天数汉字表示
    Public Function CNDayStr(ByVal d As Integer) As String
        Dim s As String
        ' Formats a lunar day. Days 10, 20 and 30 are special cases, because the general path
        ' would give 十日, 廿日 and 卅日. A day of 0 gives an empty string.
        Select Case d
            Case 0
                s = ""
            Case 10
                s = "初十"
            Case 20
                s = "二十"
            Case 30
                s = "三十"
            Case Else
                ' Examples: 3 gives 初三, 15 gives 十五, and 21 gives 廿一.
                s = nStr2(d \ 10)
                s = s & nStr1(d Mod 10)
        End Select
        CNDayStr = s
    End Function

    ''' <summary>
    ''' Months below 10 use a single numeral, and 11 or 12 become 十一 or 十二.
    ''' </summary>
    Public Function CNMonthStr(ByVal d As Integer) As String
        If (d < 10) Then
            CNMonthStr = Converts(CStr(d Mod 10))
        ElseIf (d = 10) Then
            CNMonthStr = "十"
        Else
            CNMonthStr = "十" & Converts(CStr(d Mod 10))
        End If
    End Function

    ''' <summary>
    ''' Converts each decimal digit separately, with no place units. For example, 305 gives 三零五.
    ''' </summary>
    Public Function CNYearStr(ByVal d As Integer) As String
        Dim i As Integer
        Dim Tmp As String
        Tmp = ""
        For i = 1 To Len(d.ToString)
            Tmp = Tmp & Converts(Mid(d.ToString, i, 1))
        Next i
        CNYearStr = Tmp
    End Function

    ''' <summary>
    ''' Indexes by Weekday() of mvarDate, which runs from 1 to 7 with Sunday as 1. Index 1 is 日,
    ''' index 2 is 一, and index 0 is filler.
    ''' </summary>
    Public Function CNWeekDayStr() As Object
        Dim sTmp() As Object
        sTmp = New Object() {"一", "日", "一", "二", "三", "四", "五", "六"}
        CNWeekDayStr = "星期" & sTmp(Weekday(mvarDate))

    End Function

    ''' <summary>
    ''' Returns the star sign for a month and day, or an empty string when no range matches.
    ''' </summary>
    Public Function Constellation(ByVal m As Integer, ByVal d As Integer) As String
        Dim pdate As Date
        Dim tmpInt As Integer
        tmpInt = 2000
        ' The date is built in 2000, a leap year, so 2/29 is a valid date and falls in the last
        ' range. CDate parses the text in month/day/year order.
        pdate = CDate(m & "/" & d & "/" & tmpInt)
        Select Case pdate
            Case #3/21/2000# To #4/19/2000#
                Constellation = "白羊"
            Case #4/20/2000# To #5/20/2000#
                Constellation = "金牛"
            Case #5/21/2000# To #6/21/2000#
                Constellation = "双子"
            Case #6/22/2000# To #7/22/2000#
                Constellation = "巨蟹"
            Case #7/23/2000# To #8/22/2000#
                Constellation = "狮子"
            Case #8/23/2000# To #9/22/2000#
                Constellation = "处女"
            Case #9/23/2000# To #10/23/2000#
                Constellation = "天秤"
            Case #10/24/2000# To #11/21/2000#
                Constellation = "天蝎"
            Case #11/22/2000# To #12/21/2000#
                Constellation = "射手"
            ' This sign spans the year end, so it needs two ranges: one up to the end of December
            ' and one from the start of January.
            Case #12/22/2000# To #12/31/2000#
                Constellation = "摩蝎"
            Case #1/1/2000# To #1/19/2000#
                Constellation = "摩蝎"
            Case #1/20/2000# To #2/18/2000#
                Constellation = "水瓶"
            Case #2/19/2000# To #3/20/2000#
                Constellation = "双鱼"
            Case Else
                Constellation = ""
        End Select


    End Function


#End Region


End Class
