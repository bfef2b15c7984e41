''' <summary>
''' Holds the program's shared state and helpers: display and search settings, colors, the DAO
''' database objects, and the favorites menu logic. LoadIniFile reads Config.ini through the Win32
''' profile API and mirrors the flags onto MainForm's menu check marks. ConnectDatabase and
''' CloseDatabase bracket each database access, and the opened database and recordset live in module
''' fields between the two calls. LoadMenuFavorate builds one Favorite menu entry per row.
''' MnuItem_Click maps a clicked entry back to its row, fills the search controls from it and starts
''' a search.
''' </summary>
Module PublicModule

    ''' <summary>
    ''' The engine is created when the module is first used; the workspace, database and recordset
    ''' fields stay unset until ConnectDatabase and a query assign them.
    ''' </summary>
    Public MyEngine As DAO.DBEngine = New DAO.DBEngineClass
    Public MyDataWS As DAO.Workspace
    Public MyDataDB As DAO.Database
    Public MyDataRS As DAO.Recordset

    Public bFirstStartFlag As Boolean = True
    Public bShowWeek As Boolean = True
    Public bShowLunar As Boolean = True
    Public bShowHoliday As Boolean = True
    Public bShowCalendar As Boolean = True
    Public bShowWeekend As Boolean = True
    Public nSearchDate As Byte = 0
    Public nDefaultRule As Byte = 0
    Public nViewMode As Byte = 0
    Public cForeColor As Color = Color.White
    Public cBackColor As Color = Color.Maroon
    ''' <summary>
    ''' Captured once, at module initialization, so it keeps that day's date for the rest of the
    ''' run.
    ''' </summary>
    Public dCurrentDate As Date = Now.Date
    Public dSetDate As Date

    ''' <summary>
    ''' Upper bound 30 gives 31 elements, indices 0 through 30.
    ''' </summary>
    Public sClassInfo(30) As ClassInfo
    Public strRoundInfo(30) As String
    Public bRoundCount As Byte = 1
    Public bClassCount As Byte = 1

    ''' <summary>
    ''' These are ANSI entry points. The caller passes a space-filled buffer with its size,
    ''' including the terminating null, and gets back the count of characters copied.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Each byte setting is clamped to its own maximum index. Each flag is also written to the
    ''' matching menu check mark so the menu matches the loaded state.
    ''' </summary>
    Public Sub LoadIniFile()
        nDefaultRule = ReadByteValue("Rule", 4)
        nViewMode = ReadByteValue("ViewMode", 1)
        nSearchDate = ReadByteValue("SearchDate", 3)
        cForeColor = ReadColorValue("ForeColor")
        cBackColor = ReadColorValue("BackColor")
        bShowWeek = ReadBooleanValue("Week")
        MainForm.mnuShowWeek.Checked = bShowWeek
        bShowLunar = ReadBooleanValue("Lunar")
        MainForm.mnuShowLunar.Checked = bShowLunar
        bShowHoliday = ReadBooleanValue("Holiday")
        MainForm.mnuShowHoliday.Checked = bShowHoliday
        bShowCalendar = ReadBooleanValue("Calendar")
        MainForm.mnuShowCalendar.Checked = bShowCalendar
        bShowWeekend = ReadBooleanValue("ShowWeekend")
        MainForm.mnuShowWeekend.Checked = bShowWeekend
    End Sub
    Public Function ReadBooleanValue(strName As String) As Boolean
        ' A two-character buffer with nSize 2 leaves room for one character plus the null, so only
        ' the first character of the value is read.
        Dim strValue As String = Space(2)
        Dim nValue As Integer
        Dim strIniName As String = "Show Config"
        Dim strDefault As String = "0"
        Dim nSize As Int32 = 2
        Dim strShowFile As String = Application.StartupPath & "\Config.ini"
        nValue = GetPrivateProfileString(strIniName, strName, strDefault, strValue, nSize, strShowFile)
        ' When the API copies nothing, the message is shown and the function returns its default,
        ' False.
        If nValue = 0 Then
            ErrorMessage("对不起，读取配置文件失败！")
        Else
            ' Only a leading "0" means off; any other first character, such as "1" or "Y", means
            ' on.
            If Left(strValue, 1) = "0" Then
                ReadBooleanValue = False
            Else
                ReadBooleanValue = True
            End If
        End If
    End Function
    Public Function ReadColorValue(strName As String) As Color
        ' A size of 10 allows up to nine characters, enough for a signed 32-bit ARGB integer.
        Dim strValue As String = Space(10)
        Dim nValue As Integer
        Dim strIniName As String = "Title Config"
        Dim strDefault As String = "0"
        Dim nSize As Int32 = 10
        Dim strShowFile As String = Application.StartupPath & "\Config.ini"
        nValue = GetPrivateProfileString(strIniName, strName, strDefault, strValue, nSize, strShowFile)
        If nValue = 0 Then
            ErrorMessage("对不起，读取配置文件失败！")
        Else
            ' Val parses the leading number and CInt turns it into an ARGB value; for example
            ' "-65536" is 0xFFFF0000, opaque red. On read failure the result is an empty Color.
            ReadColorValue = Color.FromArgb(CInt(Val(strValue)))
        End If
    End Function
    Public Function ReadByteValue(strName As String, nMaxIndex As Byte) As Byte
        Dim strValue As String = Space(2)
        Dim nValue As Integer
        Dim nTemp As Byte
        Dim sTemp As String
        Dim strIniName As String = "Default Config"
        Dim strDefault As String = "0"
        Dim nSize As Int32 = 2
        Dim strShowFile As String = Application.StartupPath & "\Config.ini"
        nValue = GetPrivateProfileString(strIniName, strName, strDefault, strValue, nSize, strShowFile)
        If nValue = 0 Then
            ErrorMessage("对不起，读取配置文件失败！")
        Else
            ' Only the first character matters. Digits 1 to 5 map to themselves and anything else
            ' maps to 0.
            sTemp = Left(strValue, 1)
            Select Case sTemp
                Case "1"
                    nTemp = 1
                Case "2"
                    nTemp = 2
                Case "3"
                    nTemp = 3
                Case "4"
                    nTemp = 4
                Case "5"
                    nTemp = 5
                Case Else
                    nTemp = 0
            End Select
            ' Out-of-range values fall back to 0. For example, a ViewMode of "2" with maximum 1
            ' becomes 0.
            If nTemp > nMaxIndex Then
                ReadByteValue = 0
            Else
                ReadByteValue = nTemp
            End If
        End If
    End Function
    Public Function ConnectDatabase() As Boolean
        MyDataWS = MyEngine.Workspaces.Item(0)
        Try
            ' The arguments open SaveRule.mdb from the program folder, non-exclusive and writable.
            MyDataDB = MyDataWS.OpenDatabase(Application.StartupPath & "\SaveRule.mdb", False, False, "MS Access;PWD=YOUR_DATABASE_PASSWORD")
            ConnectDatabase = True
        Catch ex As Exception
            ErrorMessage("对不起，打开数据库失败，请重新安装本软件！")
            ConnectDatabase = False
        End Try
    End Function
    Public Sub CloseDatabase()
        Try
            ' Closes the database first and then the workspace that opened it.
            MyDataDB.Close()
            MyDataWS.Close()
        Catch ex As Exception
            ErrorMessage("对不起，关闭数据库失败，请重新安装本软件！")
        End Try
    End Sub
    Public Sub ErrorMessage(strErrorInfo As String)
        MessageBox.Show(strErrorInfo, "错误警告 - 倒班速查器", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Public Function Md5String(strPassword As String, bCode As Byte) As String
        Dim MD5Service As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim aByte As Byte()
        Dim hashByte As Byte()
        aByte = System.Text.Encoding.UTF8.GetBytes(strPassword)
        hashByte = MD5Service.ComputeHash(aByte)
        ' Code 0 gives hyphen-separated hex pairs, 47 characters for 16 bytes. Code 1 maps each
        ' hash byte to one character through code page 28591, giving 16 characters. Any other code
        ' gives an empty string.
        If bCode = 0 Then
            Md5String = BitConverter.ToString(hashByte)
        ElseIf bCode = 1 Then
            Md5String = System.Text.Encoding.GetEncoding(28591).GetString(hashByte)
        Else
            Md5String = ""
        End If
    End Function
    Public Sub LoadMenuFavorate()
        ' The first three drop-down items are fixed, so everything from index 3 on is rebuilt on
        ' each call.
        Do While MainForm.mnuFavorite.DropDownItems.Count > 3
            MainForm.mnuFavorite.DropDownItems.RemoveAt(3)
        Loop
        If ConnectDatabase() Then
            MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
            Do Until MyDataRS.EOF
                MainForm.mnuFavorite.DropDownItems.Add(MyDataRS.Fields("Name").Value.ToString, Nothing, AddressOf MnuItem_Click)
                MyDataRS.MoveNext()
            Loop
            CloseDatabase()
        End If
        ' If no rows were added, a disabled placeholder item is shown in place of the favorites.
        If MainForm.mnuFavorite.DropDownItems.Count = 3 Then
            MainForm.mnuFavorite.DropDownItems.Add("空")
            MainForm.mnuFavorite.DropDownItems.Item(3).Enabled = False
        End If
    End Sub
    Public Sub MnuItem_Click(eventSender As Object, eventArgs As EventArgs)
        Dim i As Integer
        Dim nRule As Byte = 0
        If MainForm.cboViewMode.SelectedIndex = 0 Then
            MainForm.cboViewMode.SelectedIndex = 1
        End If
        ' The clicked item's menu index minus the three fixed items gives its row offset. For
        ' example, index 5 gives Move(2), the third row. This relies on the query returning rows
        ' in the order used when the menu was built.
        i = MainForm.mnuFavorite.DropDownItems.IndexOf(eventSender)
        MainForm.tpAdvancedSearch.SelectedIndex = 1
        MainForm.chkOneDay.Checked = False
        MainForm.chkAutoSearch.Checked = False
        If ConnectDatabase() Then
            MyDataRS = MyDataDB.OpenRecordset("Select * From Favorite")
            MyDataRS.MoveFirst()
            MyDataRS.Move(i - 3)
            ' All row values are read before CloseDatabase, which closes the recordset's database.
            nRule = MyDataRS.Fields("Rule").Value
            MainForm.dtpDateBegin.Value = MyDataRS.Fields("Begin").Value
            MainForm.dtpDateEnd.Value = MyDataRS.Fields("End").Value
            MyDataRS.MoveLast()
            CloseDatabase()
            MainForm.cmbRules.SelectedIndex = nRule
            ' Triggers the search with the dates and rule just loaded from the favorite.
            MainForm.btnSearch.PerformClick()
        End If
    End Sub

    Structure ClassInfo
        Dim Name As String
        Dim Begin As Byte
        Dim Info As String
    End Structure

End Module
