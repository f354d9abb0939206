Imports System.IO
Imports Xunit

' Each test runs Form1 as the program makes it, in a fresh working folder that stands for the
' camera's memory card. All tests are in one class, so xunit runs them one after another.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance of this class, so each test gets its own randomly named folder
    ''' under the temp path.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private Form As Form1

    ''' <summary>
    ''' The form reads and writes CONFIG.CFG, LOG.txt and config.req by bare name, so making the
    ''' folder current is what puts those files here and keeps tests apart.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>
    ''' The working directory is moved out of the folder before the folder is deleted recursively,
    ''' together with every file the form wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Disposes any earlier form first, so a test can rewrite CONFIG.CFG or LOG.txt and then open a
    ''' new form that sees the files as they now stand.
    ''' </summary>
    Private Function Open() As Form1
        If Form IsNot Nothing Then Form.Dispose()
        Form = New Form1()
        Form.Show()
        Return Form
    End Function

    Private Function Box(ByVal Name As String) As ComboBox
        Return CType(Form.Controls(Name), ComboBox)
    End Function

    Private Function Text(ByVal Name As String) As String
        Return Form.Controls(Name).Text
    End Function

    Private Function Shown(ByVal Name As String) As Boolean
        Return Form.Controls(Name).Visible
    End Function

    Private Function UpDown(ByVal Name As String) As NumericUpDown
        Return CType(Form.Controls(Name), NumericUpDown)
    End Function

    ' Clicks Save and gives config.req, with its minute shown as STAMP, and CONFIG.CFG.
    Private Function Save() As String()
        ' The minute is read both before and after the click, in case Save runs across a minute
        ' boundary. For example, if Before is 12:59 and the write happens at 13:00, the second
        ' stamp is the one that matches.
        Dim Before As String = DateTime.Now.ToString("yyyy-MM-dd'T'HH:mm")
        CType(Form.Controls("Button1"), Button).PerformClick()
        Dim Request As String = File.ReadAllText("config.req")
        For Each Stamp In {Before, DateTime.Now.ToString("yyyy-MM-dd'T'HH:mm")}
            ' The stamp is replaced together with its quotes and its ":00.000-00:00" suffix, so
            ' the expected JSON has a bare STAMP where the dateTime value was.
            Request = Request.Replace(Chr(34) & Stamp & ":00.000-00:00" & Chr(34), "STAMP")
        Next
        ' Clicking Save is also expected to close the form.
        Assert.True(Form.IsDisposed)
        Return {Request, File.ReadAllText("CONFIG.CFG")}
    End Function

    <Fact>
    Public Sub Start_ShowsDefaultsAndClock()
        Open()
        Assert.Equal({"English", "On", "Photo", "1min", "1", "Normal", "Optimal"},
                     {Text("BX_Language"), Text("BX_Wireless"), Text("BX_Mode"), Text("BX_Delay"), Text("BX_Mshot"), Text("BX_Quality"), Text("BX_TriggerSpeed")})
        ' The clock label must parse as a time from the last five seconds, so it shows the current
        ' local time.
        Assert.InRange(DateTime.Parse(Text("Ll_DateTime")), DateTime.Now.AddSeconds(-5), DateTime.Now)
    End Sub

    <Fact>
    Public Sub Restore_SetsEveryControlInTheSavedLanguage()
        ' Line order in CONFIG.CFG: language, mode, delay, hour, minute, multishot, video length,
        ' cellular, quality, trigger speed, and then an optional version.
        File.WriteAllLines("CONFIG.CFG", {"Français", "Video", "10s", "2", "15", "2", "30s", "Arrêt", "Élevée", "Fast", "V1.4"})
        Open()
        Assert.Equal({"Français", "Video", "10s", "2", "15", "2", "30s", "Arrêt", "Élevée", "Fast", "V1.4"},
                     {Text("BX_Language"), Text("BX_Mode"), Text("BX_Delay"), Text("NS_Hour"), Text("NS_Min"), Text("BX_Mshot"), Text("BX_VideoLen"), Text("BX_Wireless"), Text("BX_Quality"), Text("BX_TriggerSpeed"), Text("Ll_Version")})

        ' An older file has the ten settings and no version line.
        File.WriteAllLines("CONFIG.CFG", {"Deutsch", "Photo", "3min", "0", "3", "2", "10s", "Aus", "Hoch", "Fast"})
        Open()
        ' With only ten lines, the version label stays empty.
        Assert.Equal({"Deutsch", "3min", "Aus", "Fast", ""}, {Text("BX_Language"), Text("BX_Delay"), Text("BX_Wireless"), Text("BX_TriggerSpeed"), Text("Ll_Version")})
    End Sub

    <Fact>
    Public Sub Restore_VersionOnlyFileShowsTheVersionAndSaveCarriesItOver()
        ' When only a version line is present, every setting keeps its default, and Save still
        ' writes the version back as the last line.
        File.WriteAllText("CONFIG.CFG", "V2.0" & vbCrLf)
        Open()
        Assert.Equal({"V2.0", "English", "Photo"}, {Text("Ll_Version"), Text("BX_Language"), Text("BX_Mode")})
        Assert.EndsWith(vbCrLf & "V2.0" & vbCrLf, Save()(1))
    End Sub

    <Fact>
    Public Sub CellularError_LastCellLineAfterCrLfPicksTheMessage()
        ' The message comes from the last "Cell: [n]" line that follows a CRLF. Here [2] wins over
        ' the earlier [7].
        File.WriteAllText("LOG.txt", "boot" & vbCrLf & "Cell: [7]" & vbCrLf & "Cell: [2]" & vbCrLf & "done" & vbCrLf)
        Open()
        Assert.Equal("SIM not inserted", Text("Ll_CellError"))
        Assert.True(Shown("Ll_CellError") And Shown("P_Warning"))

        ' A final line with no trailing newline still counts.
        File.WriteAllText("LOG.txt", "boot" & vbCrLf & "Cell: [6]")
        Open()
        Assert.Equal("SIM is locked by PUK", Text("Ll_CellError"))

        ' A Cell line at the very start of the file has no CRLF before it, so no warning is shown.
        File.WriteAllText("LOG.txt", "Cell: [7]" & vbCrLf & "done" & vbCrLf)
        Open()
        Assert.False(Shown("Ll_CellError") Or Shown("P_Warning"))
    End Sub

    <Fact>
    Public Sub Language_RelabelsAndRebindsKeepingCellularQualityAndTriggerSpeed()
        Open()
        ' Index 1 of BX_Wireless is the off entry, and index 0 of BX_Quality is the high entry.
        ' The test sets both by index so they are checked after relabelling rather than matched by
        ' text.
        Box("BX_Wireless").SelectedIndex = 1
        Box("BX_Quality").SelectedIndex = 0
        ' Index 0 of BX_TriggerSpeed reads "Fast" in every language.
        Box("BX_TriggerSpeed").SelectedIndex = 0
        Box("BX_Language").SelectedItem = "Français"
        Assert.Equal({"Langue", "Cellulaire", "Arrêt", "Élevée", "Fast"},
                     {Text("Ll_Language"), Text("Ll_Wireless"), Text("BX_Wireless"), Text("BX_Quality"), Text("BX_TriggerSpeed")})
        Box("BX_Language").SelectedItem = "Deutsch"
        Assert.Equal({"Sprache", "Mobilfunk", "Aus", "Hoch", "Fast"},
                     {Text("Ll_Language"), Text("Ll_Wireless"), Text("BX_Wireless"), Text("BX_Quality"), Text("BX_TriggerSpeed")})
    End Sub

    <Fact>
    Public Sub Mode_ShowsTheControlsOfEachMode()
        ' Photo shows the delay and multishot boxes, TimeLapse shows hours and minutes, and Video
        ' shows the delay and video length boxes.
        Dim Names() As String = {"BX_Delay", "BX_Mshot", "NS_Hour", "NS_Min", "BX_VideoLen"}
        Open()
        Assert.Equal({True, True, False, False, False}, Names.Select(AddressOf Shown).ToArray())
        Box("BX_Mode").SelectedItem = "TimeLapse"
        Assert.Equal({False, False, True, True, False}, Names.Select(AddressOf Shown).ToArray())
        Box("BX_Mode").SelectedItem = "Video"
        Assert.Equal({True, False, False, False, True}, Names.Select(AddressOf Shown).ToArray())
    End Sub

    <Fact>
    Public Sub TimeLapse_MinutesStayAtLeastThreeWithZeroHours()
        Open()
        ' With zero hours, any minute value below 3 is raised to 3.
        UpDown("NS_Min").Value = 1
        Assert.Equal(3D, UpDown("NS_Min").Value)
        UpDown("NS_Hour").Value = 1
        ' With one hour or more, zero minutes is allowed. Setting the hours back to 0 lifts the
        ' minutes to 3 again.
        UpDown("NS_Min").Value = 0
        Assert.Equal(0D, UpDown("NS_Min").Value)
        UpDown("NS_Hour").Value = 0
        Assert.Equal(3D, UpDown("NS_Min").Value)
    End Sub

    <Fact>
    Public Sub FactoryReset_LocksAndUnlocksEverySetting()
        Dim Names() As String = {"BX_Mode", "BX_Delay", "NS_Hour", "NS_Min", "BX_Mshot", "BX_VideoLen", "BX_Wireless", "BX_Quality", "BX_TriggerSpeed"}
        Open()
        Dim Factory As CheckBox = CType(Form.Controls("CB_Factory"), CheckBox)
        Factory.Checked = True
        Assert.All(Names, Sub(Name) Assert.False(Form.Controls(Name).Enabled))
        Factory.Checked = False
        Assert.All(Names, Sub(Name) Assert.True(Form.Controls(Name).Enabled))
    End Sub

    <Fact>
    Public Sub Save_WritesRequestAndConfigThenCloses()
        Open()
        Box("BX_Language").SelectedItem = "Français"
        Box("BX_Mode").SelectedItem = "TimeLapse"
        ' 1 h 30 min gives timeLapse (60 + 30) × 60 = 5400 seconds. In TimeLapse mode the JSON has
        ' no delay key.
        UpDown("NS_Hour").Value = 1
        UpDown("NS_Min").Value = 30
        Box("BX_Wireless").SelectedIndex = 1
        Box("BX_Quality").SelectedIndex = 0
        CType(Form.Controls("CB_Factory"), CheckBox).Checked = True
        Dim Files() As String = Save()
        Assert.Equal("""config"":{""captureMode"":""timelapse"",""timeLapse"":5400,""multiShot"":1,""videoLength"":10,""cellular"":false,""dateTime"":STAMP,""quality"":""high"",""triggerSpeed"":""optimal"",""factory"":true}" & Environment.NewLine, Files(0))
        ' CONFIG.CFG keeps the hidden delay of "1min", writes labels in the chosen language, and
        ' ends with an empty version line and a final CRLF.
        Assert.Equal(String.Join(vbCrLf, {"Français", "TimeLapse", "1min", "1", "30", "1", "10s", "Arrêt", "Élevée", "Optimal", "", ""}), Files(1))
    End Sub

    <Fact>
    Public Sub Save_LowercasesTheDelayAndStripsTheSecondsOfTheVideoLength()
        Open()
        Box("BX_Mode").SelectedItem = "Video"
        Box("BX_Delay").SelectedItem = "Instant"
        Box("BX_VideoLen").SelectedItem = "30s"
        ' "Instant" is written in lower case, and "30s" is written as the number 30.
        Assert.StartsWith("""config"":{""captureMode"":""video"",""delay"":""instant"",""multiShot"":1,""videoLength"":30,""cellular"":true,", Save()(0))
    End Sub
End Class
