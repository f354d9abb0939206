' Runs a settings form for a capture device. On load it fills the combo boxes from fixed string
' arrays, restores earlier choices from CONFIG.CFG and shows the error text for the last cellular
' result recorded in LOG.txt. The mode and language handlers show, hide and relabel controls, and
' the factory-reset box locks the capture settings. The button writes the selections twice: as a
' JSON-style request in config.req, and as one value per line in CONFIG.CFG, the layout
' LoadSettings reads back. The form then closes, and a one-second timer keeps the date-time label
' current.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Item arrays that Form1_Load fills and binds as DataSource. The En, Fr and De variants hold
    ''' the same entries in the same order, so a selected index means the same setting in every
    ''' language.
    ''' </summary>
    Dim BX_LanguageList(2) As String
    Dim BX_OnOffListEn(1) As String
    Dim BX_OnOffListFr(1) As String
    Dim BX_OnOffListDe(1) As String
    Dim BX_ModeList(2) As String
    Dim BX_MshotList(1) As String
    Dim BX_VideoLenList(3) As String
    Dim BX_QualityListEn(1) As String
    Dim BX_QualityListFr(1) As String
    Dim BX_QualityListDe(1) As String
    Dim BX_TriggerSpeedListEn(1) As String
    Dim BX_TriggerSpeedListFr(1) As String
    Dim BX_TriggerSpeedListDe(1) As String
    Dim BX_DelayList(7) As String
    ''' <summary>
    ''' Time shown in Ll_DateTime, refreshed on each timer tick.
    ''' </summary>
    Dim DateTimeDisp As DateTime = DateTime.Now
    ''' <summary>
    ''' Started in Form1_Load with a 1000 ms interval, and Timer_Tick is attached there with
    ''' AddHandler.
    ''' </summary>
    Dim timer As New Timer()

    ''' <summary>
    ''' Handles both spinners so the timelapse interval never drops below 3 minutes. For example, 0
    ''' h 1 min becomes 0 h 3 min, which the save writes as 180 seconds. Raising NS_Min fires this
    ''' handler again, but the condition is then false, so it stops.
    ''' </summary>
    Private Sub NS_Hour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NS_Hour.ValueChanged, NS_Min.ValueChanged
        If NS_Hour.Value = 0 And NS_Min.Value < 3 Then
            NS_Min.Value = 3
        End If
    End Sub

    ''' <summary>
    ''' Checking factory reset disables every capture-setting control while leaving the language box
    ''' usable, and unchecking enables them again. The disabled controls' values are still written
    ''' when saving.
    ''' </summary>
    Private Sub CB_Factory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Factory.CheckedChanged
        If CB_Factory.Checked = True Then
            BX_Mode.Enabled = False
            BX_Delay.Enabled = False
            NS_Hour.Enabled = False
            NS_Min.Enabled = False
            BX_Mshot.Enabled = False
            BX_VideoLen.Enabled = False
            BX_Wireless.Enabled = False
            BX_Quality.Enabled = False
            BX_TriggerSpeed.Enabled = False
        Else
            BX_Mode.Enabled = True
            BX_Delay.Enabled = True
            NS_Hour.Enabled = True
            NS_Min.Enabled = True
            BX_Mshot.Enabled = True
            BX_VideoLen.Enabled = True
            BX_Wireless.Enabled = True
            BX_Quality.Enabled = True
            BX_TriggerSpeed.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Called at the end of Form1_Load, after every combo box is bound, so that the saved text can
    ''' be matched against list items.
    ''' </summary>
    Private Sub LoadSettings()

        '' Define error codes
        Dim ErrorCells(18) As String
        ' The index is the number found in brackets on the last "Cell:" line of LOG.txt, and the
        ' 19 entries cover 0 to 18.
        ErrorCells(0) = "Success"
        ErrorCells(1) = "No response from modem"
        ErrorCells(2) = "SIM not inserted"
        ErrorCells(3) = "SIM is inserted but not readable"
        ErrorCells(4) = "SIM card should be Truphone"
        ErrorCells(5) = "SIM is locked by PIN"
        ErrorCells(6) = "SIM is locked by PUK"
        ErrorCells(7) = "No reachable network: weak signal"
        ErrorCells(8) = "Cannot register on network: SIM not activated"
        ErrorCells(9) = "Wrong APN or no data plan on SIM card "
        ErrorCells(10) = "Host is not accessible or no data plan"
        ErrorCells(11) = "Cannot log on to server"
        ErrorCells(12) = "Mysyrizo account does not exist for this SIM number."
        ErrorCells(13) = "No response to command from FTP."
        ErrorCells(14) = "Connection lost."
        ErrorCells(15) = "unkown FTP."
        ErrorCells(16) = "unkown error."
        ErrorCells(17) = "The SD card is not accessible."
        ErrorCells(18) = "The modem must be restarted and the routine executed again."

        ' Relative path, so the file is looked up in the current working directory.
        If File.Exists("CONFIG.CFG") Then
            Dim lines() As String = File.ReadAllLines("CONFIG.CFG")
            If lines(0).Contains("V") Then
                Ll_Version.Text = lines(0)
            Else
                BX_Language.SelectedItem = lines(0)
                ' Setting the mode runs its handler, which may rebind BX_Delay, so the delay is
                ' restored only after the mode.
                BX_Mode.SelectedItem = lines(1)
                BX_Delay.SelectedItem = lines(2)
                ' Hours are set before minutes. If the spinner handler raises minutes while hours
                ' is 0, the saved minutes then overwrite them.
                NS_Hour.Value = Convert.ToDecimal(lines(3))
                NS_Min.Value = Convert.ToDecimal(lines(4))
                BX_Mshot.SelectedItem = lines(5)
                BX_VideoLen.SelectedItem = lines(6)
                BX_Wireless.SelectedItem = lines(7)
                BX_Quality.SelectedItem = lines(8)
                BX_TriggerSpeed.SelectedItem = lines(9)
                If lines.Length > 10 AndAlso lines(10).Contains("V") Then 'let us have some backward compatibility.
                    Ll_Version.Text = lines(10)
                End If
            End If
        End If
        If File.Exists("LOG.txt") Then
            Dim FileContents As String = File.ReadAllText("LOG.txt")
            Dim Index As Integer
            Dim CellIndex As Integer
            Dim Line As String
            Dim CellNumber As String
            ' Searching for CRLF plus "Cell:" counts a "Cell:" only at the start of a line after
            ' the first, and LastIndexOf picks the most recent one. For example, "...\r\nCell: [7]
            ' x\r\n" yields Line "Cell: [7] x", then CellNumber "7", which shows ErrorCells(7).
            Index = FileContents.LastIndexOf(vbCrLf & "Cell:")
            If Index <> -1 Then
                ' Skip the CRLF so the line starts at "Cell:" and runs up to the next CRLF, or to
                ' the end of the file when it is the last line.
                Index += 2
                CellIndex = FileContents.IndexOf(vbCrLf, Index)
                If CellIndex = -1 Then CellIndex = FileContents.Length
                Line = FileContents.Substring(Index, CellIndex - Index)
                Index = Line.IndexOf("[")
                ' With no "[" in the line, the labels and warning panel keep their designer state.
                If Index <> -1 Then
                    Index += 1
                    CellIndex = Line.IndexOf("]")
                    CellNumber = Line.Substring(Index, CellIndex - Index)
                    ' The bracketed text is converted to an Integer index implicitly by Visual
                    ' Basic.
                    Ll_CellError.Text = ErrorCells(CellNumber)
                    Ll_CellError.Visible = True
                    P_Warning.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is Photo, with multi-shot and delay shown. Index 1 is TimeLapse, with the hour and
    ''' minute spinners shown. Any other index is Video, with video length and delay shown. Both
    ''' non-timelapse branches bind BX_Delay again.
    ''' </summary>
    Private Sub BX_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BX_Mode.SelectedIndexChanged
        If BX_Mode.SelectedIndex = 0 Then
            BX_Mshot.Show()
            Ll_Mshot.Show()
            BX_VideoLen.Hide()
            Ll_Videolength.Hide()
            Ll_Hour.Hide()
            Ll_Min.Hide()
            NS_Hour.Hide()
            NS_Min.Hide()
            BX_Delay.Show()
            BX_Delay.DataSource = BX_DelayList
        ElseIf BX_Mode.SelectedIndex = 1 Then
            Ll_Hour.Show()
            Ll_Min.Show()
            NS_Hour.Show()
            NS_Min.Show()
            BX_Delay.Hide()
            BX_Mshot.Hide()
            Ll_Mshot.Hide()
            BX_VideoLen.Hide()
            Ll_Videolength.Hide()
        Else
            BX_Mshot.Hide()
            Ll_Mshot.Hide()
            BX_VideoLen.Show()
            Ll_Videolength.Show()
            Ll_Hour.Hide()
            Ll_Min.Hide()
            NS_Hour.Hide()
            NS_Min.Hide()
            BX_Delay.Show()
            BX_Delay.DataSource = BX_DelayList
        End If
    End Sub

    Private Sub BX_Language_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BX_Language.SelectedIndexChanged
        Dim IntQuality As Integer
        Dim IntTriggerSpeed As Integer
        Dim IntWireless As Integer
        ' Assigning a new DataSource resets the selection, so the cellular, quality and trigger
        ' indexes are saved here and put back after each rebind.
        IntWireless = BX_Wireless.SelectedIndex
        IntQuality = BX_Quality.SelectedIndex
        IntTriggerSpeed = BX_TriggerSpeed.SelectedIndex
        ' Index 0 selects English, 1 French and anything else German. The German branch leaves the
        ' button caption in English.
        If BX_Language.SelectedIndex = 0 Then
            Ll_Language.Text = "Language"
            Ll_Wireless.Text = "Cellular"
            BX_Wireless.DataSource = BX_OnOffListEn
            BX_Wireless.SelectedIndex = IntWireless
            Ll_Mode.Text = "Mode"
            Ll_Delay.Text = "Delay"
            Ll_Mshot.Text = "Multi-shot"
            Ll_Videolength.Text = "Video-Length"
            Ll_Quality.Text = "Quality"
            BX_Quality.DataSource = BX_QualityListEn
            BX_Quality.SelectedIndex = IntQuality
            Ll_TriggerSpeed.Text = "Trigger speed"
            BX_TriggerSpeed.DataSource = BX_TriggerSpeedListEn
            BX_TriggerSpeed.SelectedIndex = IntTriggerSpeed

            Button1.Text = "SAVE SETTINGS" + vbCrLf + "ADJUST DATE-TIME"
            Ll_Factory.Text = "Factory reset"
        ElseIf BX_Language.SelectedIndex = 1 Then
            Ll_Language.Text = "Langue"
            Ll_Wireless.Text = "Cellulaire"
            BX_Wireless.DataSource = BX_OnOffListFr
            BX_Wireless.SelectedIndex = IntWireless
            Ll_Mode.Text = "Mode"
            Ll_Delay.Text = "Délai"
            Ll_Mshot.Text = "Multi-photos"
            Ll_Videolength.Text = "Durée Vidéo"
            Ll_Quality.Text = "Qualité"
            BX_Quality.DataSource = BX_QualityListFr
            BX_Quality.SelectedIndex = IntQuality
            Ll_TriggerSpeed.Text = "Trigger speed"
            BX_TriggerSpeed.DataSource = BX_TriggerSpeedListFr
            BX_TriggerSpeed.SelectedIndex = IntTriggerSpeed
            Button1.Text = "SAUVEGARDER CONFIGURATION" + vbCrLf + "AJUSTER DATE-HEURE"
            Ll_Factory.Text = "Réinit.état d'usine"
        Else
            Ll_Language.Text = "Sprache"
            Ll_Wireless.Text = "Mobilfunk"
            BX_Wireless.DataSource = BX_OnOffListDe
            BX_Wireless.SelectedIndex = IntWireless
            Ll_Mode.Text = "Modus"
            Ll_Delay.Text = "Verzögerungszeit"
            Ll_Mshot.Text = "Mehrfachnahme"
            Ll_Videolength.Text = "Videolänge"
            Ll_Quality.Text = "Qualität"
            BX_Quality.DataSource = BX_QualityListDe
            BX_Quality.SelectedIndex = IntQuality
            Ll_TriggerSpeed.Text = "Trigger speed"
            BX_TriggerSpeed.DataSource = BX_TriggerSpeedListDe
            BX_TriggerSpeed.SelectedIndex = IntTriggerSpeed
            Button1.Text = "SAVE SETTINGS" + vbCrLf + "ADJUST DATE-TIME"
            Ll_Factory.Text = "Werkseinstellung"
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, because Form1_Load attaches it to the timer's Tick event.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        DateTimeDisp = DateTime.Now
        Ll_DateTime.Text = DateTimeDisp.ToString()
    End Sub

    ''' <summary>
    ''' The arrays must be filled before they are bound, and binding must come before LoadSettings
    ''' so saved values can be matched. These defaults hold only when no CONFIG.CFG restores other
    ''' values.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        timer.Interval = 1000
        AddHandler timer.Tick, AddressOf Timer_Tick
        timer.Start()
        BX_LanguageList(0) = "English"
        BX_LanguageList(1) = "Français"
        BX_LanguageList(2) = "Deutsch"
        BX_ModeList(0) = "Photo"
        BX_ModeList(1) = "TimeLapse"
        BX_ModeList(2) = "Video"
        BX_DelayList(0) = "Instant"
        BX_DelayList(1) = "10s"
        BX_DelayList(2) = "1min"
        BX_DelayList(3) = "3min"
        BX_DelayList(4) = "5min"
        BX_DelayList(5) = "10min"
        BX_DelayList(6) = "15min"
        BX_DelayList(7) = "30min"
        BX_MshotList(0) = "1"
        BX_MshotList(1) = "2"
        BX_VideoLenList(0) = "10s"
        BX_VideoLenList(1) = "30s"
        BX_VideoLenList(2) = "60s"
        BX_VideoLenList(3) = "90s"

        BX_QualityListEn(0) = "High"
        BX_QualityListEn(1) = "Normal"
        BX_QualityListFr(0) = "Élevée"
        BX_QualityListFr(1) = "Normale"
        BX_QualityListDe(0) = "Hoch"
        BX_QualityListDe(1) = "Normal"

        BX_TriggerSpeedListEn(0) = "Fast"
        BX_TriggerSpeedListEn(1) = "Optimal"
        BX_TriggerSpeedListFr(0) = "Fast"
        BX_TriggerSpeedListFr(1) = "Optimal"
        BX_TriggerSpeedListDe(0) = "Fast"
        BX_TriggerSpeedListDe(1) = "Optimal"

        BX_OnOffListEn(0) = "On"
        BX_OnOffListEn(1) = "Off"
        BX_OnOffListFr(0) = "Marche"
        BX_OnOffListFr(1) = "Arrêt"
        BX_OnOffListDe(0) = "An"
        BX_OnOffListDe(1) = "Aus"

        BX_Language.DataSource = BX_LanguageList
        BX_Wireless.DataSource = BX_OnOffListEn
        ' Cellular defaults to the first entry, "On".
        BX_Wireless.SelectedIndex = 0
        BX_Mode.DataSource = BX_ModeList
        BX_Delay.DataSource = BX_DelayList
        ' The default delay is "1min", entry 2.
        BX_Delay.SelectedItem = BX_DelayList(2)
        BX_Mshot.DataSource = BX_MshotList
        BX_VideoLen.DataSource = BX_VideoLenList
        BX_Quality.DataSource = BX_QualityListEn
        ' Index 1 selects "Normal" quality and, below, "Optimal" trigger speed.
        BX_Quality.SelectedIndex = 1
        BX_TriggerSpeed.DataSource = BX_TriggerSpeedListEn
        BX_TriggerSpeed.SelectedIndex = 1
        LoadSettings()
        ' Shows the time at once instead of waiting for the first tick a second later.
        Ll_DateTime.Text = DateTimeDisp.ToString
    End Sub

    ''' <summary>
    ''' Builds the request from the current selections, writes config.req and then CONFIG.CFG, and
    ''' closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both writers are opened at the start, which creates or overwrites both files before
        ' anything is built.
        Dim File_WrReq As New System.IO.StreamWriter("config.req")
        Dim File_WrCfg As New System.IO.StreamWriter("CONFIG.CFG")
        Dim Strbuf As String = String.Empty
        Dim DateTimeOut As DateTime = DateTime.Now

        ' Chr(34) is a double quote. The text starts with "config":{ and has no outer braces, for
        ' example
        ' "config":{"captureMode":"photo","delay":"1min","multiShot":1,...,"factory":false}.
        Strbuf = Strbuf + Chr(34) & "config" & Chr(34) & ":{"
        Select Case BX_Mode.SelectedIndex
            Case 0 'Photo
                Strbuf = Strbuf + Chr(34) & "captureMode" & Chr(34) & ":" & Chr(34) & "photo" & Chr(34) & "," & Chr(34) & "delay" & Chr(34) & ":"
                ' The delay is sent as lowercased display text in quotes, so "Instant" becomes
                ' "instant", while "10min" is unchanged.
                Strbuf = Strbuf + Chr(34) & BX_Delay.SelectedValue.ToString.ToLower & Chr(34) & ","
            Case 1 'TimeLapse
                Strbuf = Strbuf + Chr(34) & "captureMode" & Chr(34) & ":" & Chr(34) & "timelapse" & Chr(34) & "," & Chr(34) & "timeLapse" & Chr(34) & ":"
                ' The interval is sent in seconds, unquoted. For example, 1 h 30 min gives 3600 +
                ' 1800 = 5400.
                Strbuf = Strbuf + CStr((NS_Hour.Value * 3600) + (NS_Min.Value * 60)) & ","
            Case 2 'Video
                Strbuf = Strbuf + Chr(34) & "captureMode" & Chr(34) & ":" & Chr(34) & "video" & Chr(34) & "," & Chr(34) & "delay" & Chr(34) & ":"
                Strbuf = Strbuf + Chr(34) & BX_Delay.SelectedValue.ToString.ToLower & Chr(34) & ","
        End Select
        ' Multi-shot and video length are written in every mode, even when their controls are
        ' hidden.
        Strbuf = Strbuf + Chr(34) & "multiShot" & Chr(34) & ":"
        Strbuf = Strbuf + BX_Mshot.SelectedValue.ToString & ","
        Strbuf = Strbuf + Chr(34) & "videoLength" & Chr(34) & ":"
        ' Only the "s" suffix is stripped, so "90s" is written as the bare number 90.
        Strbuf = Strbuf + BX_VideoLen.SelectedValue.ToString.ToLower.Replace("s", "") + ","
        Strbuf = Strbuf + Chr(34) & "cellular" & Chr(34) & ":"
        ' Index 0 is On in every language list, so the flag does not depend on the displayed text.
        If BX_Wireless.SelectedIndex = 0 Then
            Strbuf = Strbuf + "true" + ","
        Else
            Strbuf = Strbuf + "false" + ","
        End If
        Strbuf = Strbuf + Chr(34) & "dateTime" & Chr(34) & ":"

        Strbuf = Strbuf + Chr(34) + DateTimeOut.Year.ToString & "-" '{Year}-{Month}-{DayOfMonth}T{Hour}:{Minute}:{Second}.{Millisecond}{TimeZone}
        Strbuf = Strbuf + DateTimeOut.Month.ToString("00") & "-"
        Strbuf = Strbuf + DateTimeOut.Day.ToString("00")
        Strbuf = Strbuf + "T" + DateTimeOut.Hour.ToString("00") & ":"
        ' Seconds and milliseconds are always 00.000 and the offset is always -00:00, while the
        ' hour and minute come from the local time of DateTime.Now. For example, month 3 and
        ' minute 5 are padded to "03" and "05".
        Strbuf = Strbuf + DateTimeOut.Minute.ToString("00")
        Strbuf = Strbuf + ":00.000-00:00" & Chr(34) & "," 'Year-Month-DayofMonthTHour:Minute:Second.Millisecond-HourTZ:MinuteTZ

        Strbuf = Strbuf + Chr(34) & "quality" & Chr(34) & ":"
        ' Quality and trigger speed are chosen by index, not by the localized text, so every
        ' language produces the same keywords.
        If BX_Quality.SelectedIndex = 0 Then
            Strbuf = Strbuf + Chr(34) & "high" & Chr(34) + ","
        Else
            Strbuf = Strbuf + Chr(34) & "normal" & Chr(34) + ","
        End If

        Strbuf = Strbuf + Chr(34) & "triggerSpeed" & Chr(34) & ":"
        If BX_TriggerSpeed.SelectedIndex = 0 Then
            Strbuf = Strbuf + Chr(34) & "fast" & Chr(34) + ","
        Else
            Strbuf = Strbuf + Chr(34) & "optimal" & Chr(34) + ","
        End If

        ' Factory is the last key, so it has no trailing comma, and the closing brace ends the
        ' config object.
        Strbuf = Strbuf + Chr(34) & "factory" & Chr(34) & ":"
        If CB_Factory.Checked = True Then
            Strbuf = Strbuf + "true"
        Else
            Strbuf = Strbuf + "false"
        End If
        Strbuf = Strbuf + "}"

        File_WrReq.WriteLine(Strbuf)
        File_WrReq.Close()

        Strbuf = BX_Language.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_Mode.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_Delay.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf & NS_Hour.Value & vbCrLf
        Strbuf = Strbuf & NS_Min.Value & vbCrLf
        Strbuf = Strbuf + BX_Mshot.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_VideoLen.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_Wireless.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_Quality.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + BX_TriggerSpeed.SelectedValue.ToString + vbCrLf
        Strbuf = Strbuf + Ll_Version.Text + vbCrLf
        File_WrCfg.Write(Strbuf)
        File_WrCfg.Close()
        ' Closing the form is the last step, after both files have been written and closed.
        Me.Close()
    End Sub

End Class
