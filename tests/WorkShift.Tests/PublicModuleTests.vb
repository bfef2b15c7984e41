''' <summary>
''' Checks PublicModule helpers against freshly copied data files. The config readers are checked on
''' values written by SetConfig. Md5String is checked in mode 0 (hyphenated hex), mode 1 (one
''' character per digest byte) and mode 2 (empty text). ConnectDatabase is checked with the database
''' file deleted.
''' </summary>
Public Class PublicModuleTests

    <Fact>
    Public Sub ConfigValuesAreReadFromTheFile()
        CopyData()
        SetConfig("Rule=5")
        SetConfig("Holiday=0")
        SetConfig("BackColor=-16777216")
        '只读第一个字符，超过上限为 0
        Assert.Equal(CByte(0), ReadByteValue("Rule", 4))
        Assert.Equal(CByte(5), ReadByteValue("Rule", 5))
        Assert.False(ReadBooleanValue("Holiday"))
        Assert.True(ReadBooleanValue("Week"))
        Assert.Equal(Color.Black.ToArgb, ReadColorValue("BackColor").ToArgb)
        Assert.Equal(Color.White.ToArgb, ReadColorValue("ForeColor").ToArgb)
    End Sub

    <Fact>
    Public Sub Md5StringGivesHexOrOneCharacterPerByte()
        Assert.Equal("90-01-50-98-3C-D2-4F-B0-D6-96-3F-7D-28-E1-7F-72", Md5String("abc", 0))
        '128 以上的字节各有其字符，不同的密码得到不同的文本
        Assert.Equal(Md5String("abc", 0), String.Join("-", Md5String("abc", 1).Select(Function(c) AscW(c).ToString("X2"))))
        Assert.NotEqual(Md5String("密码", 1), Md5String("口令", 1))
        Assert.Equal("", Md5String("abc", 2))
    End Sub

    <Fact>
    Public Sub AMissingDatabaseIsReported()
        CopyData()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "SaveRule.mdb"))
        Dim bConnected As Boolean = True
        ' With the .mdb gone, ConnectDatabase reports it in exactly one message box, answered OK,
        ' and returns False; bConnected starts True so only the call can make it False.
        Assert.Single(AnswerBoxes(Sub() bConnected = ConnectDatabase()))
        Assert.False(bConnected)
    End Sub

End Class
