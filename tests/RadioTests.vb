Imports ExploRadio
Imports ExploRadio.AppData

''' <summary>
''' The tests share the AppData fields, the default form instances and the saved registry settings,
''' which is why Helpers turns off parallel runs and several tests restore what they change.
''' </summary>
Public Class RadioTests

    <Fact>
    Sub Start_ListsTheTopStationsInBothLists()
        ' Closing disposes the default Form1, so the next Main gets a new instance whose
        ' Form1_Load runs with an empty txtSearch and so asks for the top list.
        Main().Close()
        Dim f As Form1 = Main()
        Assert.Equal(12, f.LV.Items.Count)
        Assert.Equal("Pop Hits 24", f.LV.Items(0).Text)
        Assert.Equal(Names(f.LV), Names(Strip().LV))
        Assert.Equal("My Radio", Strip().lblRadio.Text)
    End Sub

    <Fact>
    Sub Search_FromTheStrip_ListsAndNamesTheRadio_IgnoresOneOrTwoCharacters()
        Dim f As Form1 = Main()
        Search("jazz")
        Assert.Equal({"Jazz Lounge", "Smooth Jazz Night"}, Names(f.LV))
        Assert.Equal(Names(f.LV), Names(Strip().LV))
        Assert.Equal("jazz Radio", Strip().lblRadio.Text)
        ' "ro" has only two characters, so the search is expected to be skipped and the two jazz
        ' rows to stay.
        Search("ro")
        Assert.Equal(2, f.LV.Items.Count)
        ' An empty text is a valid search and brings back the full top list.
        Search("")
        Assert.Equal(12, f.LV.Items.Count)
        Assert.Equal("My Radio", Strip().lblRadio.Text)
    End Sub

    <Fact>
    Sub Search_FiltersByTheSavedStreamQuality()
        Dim f As Form1 = Main()
        ' Quality 1 skips every station at 128 kbit/s or more, and quality 2 skips every one
        ' below, so the twelve stations split six and six.
        SaveSettings("bitrate", 1)
        f.SearchStation(False)
        Assert.All(f.LV.Items.Cast(Of ListViewItem), Sub(i) Assert.True(CInt(i.SubItems(1).Text) < 128))
        Assert.Equal(6, f.LV.Items.Count)
        SaveSettings("bitrate", 2)
        f.SearchStation(False)
        Assert.All(f.LV.Items.Cast(Of ListViewItem), Sub(i) Assert.True(CInt(i.SubItems(1).Text) >= 128))
        Assert.Equal(6, f.LV.Items.Count)
    End Sub

    <Fact>
    Sub Search_FromTxtSearch_PlaysTheFirstStation()
        Dim f As Form1 = Main()
        f.txtSearch.Text = "rock"
        Raise(f, "txtSearch_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(3, f.LV.Items.Count)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, f.wmp.playState)
        Assert.Equal("Rock Antenne", f.wmp.currentMedia.name)
        Assert.Equal("rock Radio", Strip().lblRadio.Text)
    End Sub

    <Fact>
    Sub Play_AClickOnTheStripsList_PlaysAndShowsTitleAndTime()
        Main()
        Search("")
        If Not Strip().LV.Visible Then Strip().ShowHideLV()
        Strip().LV.Items(2).Selected = True
        Raise(Strip(), "LV_Click")
        ' LV_Click on the strip is expected to copy the selected row's index into the shared
        ' SELITEM.
        Assert.Equal(2, SELITEM)
        Strip().UpdateTitle()
        Assert.Equal("Rock Antenne", Strip().lblTitle.Text)
        ' Play has only just begun, so the elapsed time shown is expected to be under ten seconds.
        Assert.Matches("^00:00:0\d$", Strip().lblTimer.Text)
        Assert.Equal("01:01:05", ConvertTime(3665.7))
    End Sub

    <Fact>
    Sub NextAndBack_WrapRoundTheList_AndTheRowFollows()
        Dim f As Form1 = Main()
        Search("")
        ' Row 11 is the last of twelve, so next gives (11 + 1) Mod 12 = 0, and back then gives (0
        ' - 1 + 12) Mod 12 = 11.
        SELITEM = 11
        Strip().Button1.PerformClick()
        Assert.Equal(0, SELITEM)
        Assert.Equal("Pop Hits 24", f.wmp.currentMedia.name)
        f.mnuBack.PerformClick()
        Assert.Equal(11, SELITEM)
        Assert.Equal("News Talk Live", f.wmp.currentMedia.name)
        Assert.True(f.LV.Items(11).Selected)
        ' The main list's selection alone does not move the strip. Its title timer is expected to
        ' select row SELITEM in its own list too.
        Raise(Strip(), "TitleTimer_Tick")
        Assert.True(Strip().LV.Items(11).Selected)
    End Sub

    <Fact>
    Sub Stop_StopsPlaying()
        Dim f As Form1 = Main()
        f.PlayNext()
        f.mnuStop.PerformClick()
        ' The stub's stop only sets the state to stopped.
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, f.wmp.playState)
    End Sub

    <Fact>
    Sub Volume_TheStripsBarAndTVolumeSetEachOther()
        Dim f As Form1 = Main()
        ' A press 35 pixels down the strip's volume panel is expected to give volume 51, set in
        ' both tVolume and the player.
        Raise(Strip(), "Panel1_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 35, 0))
        Assert.Equal(51, f.tVolume.Value)
        Assert.Equal(51, f.wmp.settings.volume)
        f.tVolume.Value = 20
        Raise(f, "tVolume_Scroll")
        Assert.Equal(20, f.wmp.settings.volume)
        ' VolState passes (100 - 20) * Panel2.Height / 100 to ChangeVolPos, which is expected to
        ' leave the bar's top at 57.
        Assert.Equal(57, Strip().Panel2.Top)
    End Sub

    <Fact>
    Sub Strip_OpensAtTheTopEdge_ClosesWhenLeft_NotWhileTheMenuIsOpen()
        Dim f As Form1 = Main()
        Strip().Close()
        Assert.False(Global.ExploRadio.My.MyProject.Forms.frmWheeler.Visible)
        ' Y = 0 is the top edge that TopTimer_Tick checks for before showing the strip.
        Cursor.Position = New Point(300, 0)
        Raise(f, "TopTimer_Tick")
        Dim w As frmWheeler = Strip()
        Assert.True(w.Visible)
        Raise(w, "lblTitle_Click")
        Assert.True(w.LV.Visible)
        Raise(w, "lblTitle_Click")
        Assert.False(w.LV.Visible)
        ' With the cursor off the strip, the title timer would close it. The open menu sets
        ' DontClose, so the strip stays open until the menu closes.
        Cursor.Position = New Point(300, 500)
        w.Button5.PerformClick()
        Assert.True(DontClose)
        Raise(w, "TitleTimer_Tick")
        Assert.True(w.Visible)
        f.cMenu.Close()
        Assert.False(DontClose)
        Raise(w, "TitleTimer_Tick")
        ' Closing a shown form disposes it, so IsDisposed shows that the strip was closed.
        Assert.True(w.IsDisposed)
    End Sub

    <Fact>
    Sub Settings_EachControlIsSavedAndReadBackAtTheNextStart()
        Dim f As Form1 = Main()
        f.mnuSettings.PerformClick()
        Dim s As frmSettings = Global.ExploRadio.My.MyProject.Forms.frmSettings
        Assert.True(s.Visible)
        s.cBitrate1.SelectedIndex = 2
        ' LoadSettings returns text, so the saved index comes back as "2".
        Assert.Equal("2", LoadSettings("bitrate", 0))
        s.cAutostart.Checked = True
        Assert.Equal(CheckState.Checked, IsAutorun())
        s.cAutostart.Checked = False
        Assert.Equal(CheckState.Unchecked, IsAutorun())
        s.tTrans.Value = 60
        Raise(s, "tTrans_Scroll")
        Assert.Equal(0.6, Strip().Opacity, 2)
        s.pColor.BackColor = Color.Navy
        s.pColor.Refresh()
        s.cLanguage.Text = "Polish"
        Assert.Equal("Ustawienia", s.Text)
        Assert.Equal("Zakończ", f.mnuExit.Text)
        s.cLanguage.Text = "German"
        Assert.Equal("Beenden", f.mnuExit.Text)
        s.Close()
        ' iTrans is set to 80 first, so reading 60 after Form1_Load proves the value came from the
        ' saved "trans" setting.
        iTrans = 80
        Raise(f, "Form1_Load")
        Assert.Equal(60, iTrans)
        Assert.Equal(Color.Navy.ToArgb(), MeineFarbe.ToArgb())
        Assert.Equal("Beenden", f.mnuExit.Text)
        ' The opening timer is expected to fade the strip in up to iTrans / 100 and then stop
        ' itself. Twelve ticks are allowed for that.
        iTrans = 75
        Dim w As frmWheeler = Strip()
        w.oPenTimer.Enabled = True
        For i As Integer = 1 To 12
            If w.oPenTimer.Enabled Then Raise(w, "oPenTimer_Tick")
        Next
        Assert.False(w.oPenTimer.Enabled)
        Assert.Equal(0.75, w.Opacity, 2)
        ' The saved settings outlast the test, so the language and transparency are put back for
        ' the tests that follow.
        SaveSettings("language", "en")
        SaveSettings("trans", 80)
    End Sub

    <Fact>
    Sub DJ_DjTxtRunsLineByLineOnceItsWaitIsOver()
        Dim f As Form1 = Main()
        ' The middle line holds no number. The test expects the script to pass over it to the
        ' 200-second wait after two ticks.
        IO.File.WriteAllText(IO.Path.Combine(APPPATH, "dj.txt"), "wait=100" & vbLf & "wait=x" & vbLf & "wait=200")
        ' dj is switched on only for this LoadDJ call, so later Form1_Load runs do not start the
        ' script.
        SaveSettings("dj", 1)
        LoadDJ()
        SaveSettings("dj", 0)
        ' The range 99 to 100 allows for the time spent since the wait was set.
        Assert.InRange((WarteBisZeit - Now).TotalSeconds, 99, 100)
        Assert.True(f.djTimer.Enabled)
        ' The wait is not over yet, so the tick must leave WarteBisZeit unchanged.
        Raise(f, "djTimer_Tick")
        Assert.InRange((WarteBisZeit - Now).TotalSeconds, 99, 100)
        WarteBisZeit = Now
        Raise(f, "djTimer_Tick")
        Raise(f, "djTimer_Tick")
        Assert.InRange((WarteBisZeit - Now).TotalSeconds, 199, 200)
        Assert.True(f.djTimer.Enabled)
        f.djTimer.Stop()
    End Sub

    <Fact>
    Sub DJ_LinesRunInOrder_FromTheFirst_AndRoundAgain()
        Main()
        DJsource = "wait=10" & vbLf & "wait=20" & vbLf & "wait=30"
        LoadDJsource()
        ' After the third line, DJline starts again at the first, so the fourth wait is 10 seconds
        ' again.
        For Each seconds As Integer In {10, 20, 30, 10}
            DJline()
            Assert.InRange((WarteBisZeit - Now).TotalSeconds, seconds - 1, seconds)
        Next
        ' The timer is stopped so that the script does not keep running lines during later tests.
        Global.ExploRadio.My.MyProject.Forms.Form1.djTimer.Stop()
    End Sub

    <Fact>
    Sub Update_FillsTheAdAndTodaysListeners()
        Dim f As Form1 = Main()
        ' WERBETEXT is cleared so that the ad text checked below must come from this CheckUpdate
        ' call.
        WERBETEXT = ""
        f.CheckUpdate()
        Assert.Equal("http://www.example.com/", WERBELINK)
        Assert.Equal("1234", TodayListeners)
        Raise(Strip(), "TitleTimer_Tick")
        Assert.Equal("Stand-in ad: click here", Strip().AdLink.Text)
        ' With GOD set, the strip's link is expected to show today's listeners instead of the ad.
        GOD = True
        Raise(Strip(), "TitleTimer_Tick")
        GOD = False
        Assert.Equal("Today: 1234", Strip().AdLink.Text)
    End Sub

    <Fact>
    Sub Update_OnlyAVersionAboveTheProgramsOwnIsNewer()
        Dim f As Form1 = Main()
        ' Comparisons use System.Version, so "0.9" is 0.9, which is below the program's own
        ' version, and only a version strictly above the program's own counts as newer.
        Assert.True(f.IsNewer("1.0.0.1"))
        Assert.False(f.IsNewer("1.0.0.0"))
        Assert.False(f.IsNewer("0.9"))
    End Sub

    <Fact>
    Sub Exit_EndsTheProgram()
        Dim f As Form1 = Main()
        f.mnuExit.PerformClick()
        ' Application.Exit closes the open forms, which disposes them.
        Assert.True(f.IsDisposed)
    End Sub

End Class
