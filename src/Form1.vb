Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppData.iTrans = AppData.LoadSettings("trans", 80)
        AppData.MeineFarbe = Color.FromArgb(CInt(AppData.LoadSettings("color", Color.White.ToArgb)))
        AppData.GOD = AppData.LoadSettings("god", 0)
        lng.SPRACHE = AppData.LoadSettings("language", lng.SPRACHE)
        lng.GetSprache()
        translator()
        wmp.settings.volume = tVolume.Value
        LoadDJ()
        CheckUpdate()
        SearchStation(False)
    End Sub

    Sub translator()
        mnuSettings.Text = lng.lng_menu_settings
        mnuBack.Text = lng.lng_menu_back
        mnuStop.Text = lng.lng_menu_stop
        mnuExit.Text = lng.lng_menu_exit
    End Sub

    ''' <summary>
    ''' Asks the directory for txtSearch (empty text: the top stations) and lists the stations that
    ''' the saved stream quality allows: 0 all, 1 low (below 128 kbit/s), 2 high. A directory that
    ''' can't be reached leaves the list as it was. bPlay plays the first station.
    ''' </summary>
    Sub SearchStation(ByVal bPlay As Boolean)
        Dim dir As String = AppData.LoadSettings("directory", "http://api.shoutcast.com")
        Dim q As String = "/legacy/Top500?limit=500"
        If txtSearch.Text <> "" Then q = "/legacy/stationsearch?search=" & Uri.EscapeDataString(txtSearch.Text) & "&limit=500"
        Dim quality As Integer = AppData.LoadSettings("bitrate", 0)
        Try
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(New Net.WebClient().DownloadString(dir & q))
            Dim base As String = doc.SelectSingleNode("//tunein").Attributes("base-m3u").Value
            LV.Items.Clear()
            For Each st As Xml.XmlElement In doc.SelectNodes("//station")
                Dim br As Integer = Val(st.GetAttribute("br"))
                If (quality = 1 And br >= 128) Or (quality = 2 And br < 128) Then Continue For
                Dim it As ListViewItem = LV.Items.Add(st.GetAttribute("name"))
                it.SubItems.Add(br)
                it.SubItems.Add(st.GetAttribute("genre"))
                it.SubItems.Add(st.GetAttribute("ct"))
                it.SubItems.Add(st.GetAttribute("lc"))
                it.Tag = dir & base & "?id=" & st.GetAttribute("id")
            Next
        Catch ex As Exception

        End Try
        SELITEM = 0
        Shoutcast2List2()
        frmWheeler.UpdateRadioname()
        If bPlay And LV.Items.Count > 0 Then PlaySelItem()
    End Sub

    ' Copies the stations into the strip's list in the same order, so SELITEM is the same row in
    ' both, and lets the strip select that row again.
    Sub Shoutcast2List2()
        frmWheeler.LV.Items.Clear()
        For Each it As ListViewItem In LV.Items
            frmWheeler.LV.Items.Add(CType(it.Clone(), ListViewItem))
        Next
        SELITEM_LAST = -1
    End Sub

    Sub StartStation(ByVal tag As String)
        wmp.URL = tag
    End Sub

    Sub PlaySelItem()
        LV.Items(SELITEM).Selected = True
        StartStation(LV.Items(SELITEM).Tag)
    End Sub

    Sub PlayNext()
        If LV.Items.Count = 0 Then Exit Sub
        SELITEM = (SELITEM + 1) Mod LV.Items.Count
        PlaySelItem()
    End Sub

    Sub PlayBack()
        If LV.Items.Count = 0 Then Exit Sub
        SELITEM = (SELITEM - 1 + LV.Items.Count) Mod LV.Items.Count
        PlaySelItem()
    End Sub

    Sub StopMusic()
        wmp.Ctlcontrols.stop()
    End Sub

    ' Moves the strip's volume bar to tVolume, the inverse of frmWheeler.Panel2_MouseDown.
    Sub VolState()
        frmWheeler.ChangeVolPos((100 - tVolume.Value) * frmWheeler.Panel2.Height / 100)
    End Sub

    Sub WheelerClose()
        frmWheeler.Close()
    End Sub

    Sub beenden()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Reads the update file: the newest version, the ad text, the ad link and today's listeners,
    ''' one a line. A server that can't be reached leaves everything as it was.
    ''' </summary>
    Sub CheckUpdate()
        Try
            Dim l() As String = New Net.WebClient().DownloadString(AppData.LoadSettings("update", "http://vendor.example/update.txt")).Split(vbLf)
            AppData.WERBETEXT = l(1).Trim()
            AppData.WERBELINK = l(2).Trim()
            AppData.TodayListeners = l(3).Trim()
            Dim newest As String = l(0).Trim()
            If IsNewer(newest) Then
                MsgBox(lng.lng_update_available & newest)
            ElseIf AppData.ShowMeUpdate Then
                MsgBox(lng.lng_no_update)
                AppData.ShowMeUpdate = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Function IsNewer(ByVal version As String) As Boolean
        Return New Version(version) > My.Application.Info.Version
    End Function

    ' Once the wait of the DJ script is over it stops, runs the next line and starts again, so a
    ' message box can't pile up on another.
    Private Sub djTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles djTimer.Tick
        If Now >= WarteBisZeit Then
            djTimer.Stop()
            DJline()
            djTimer.Start()
        End If
    End Sub

    ' The strip opens when the cursor touches the top edge of the screen.
    Private Sub TopTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopTimer.Tick
        If Cursor.Position.Y <= 0 And Not frmWheeler.Visible Then frmWheeler.Show()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSearch.Text.Length < 3 And txtSearch.Text.Length > 0 Then Exit Sub
            SearchStation(True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.Click
        If LV.SelectedItems.Count > 0 Then
            SELITEM = LV.SelectedItems(0).Index
            PlaySelItem()
        End If
    End Sub

    Private Sub tVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tVolume.Scroll
        wmp.settings.volume = tVolume.Value
        VolState()
    End Sub

    Private Sub cMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cMenu.Opening
        DontClose = True
    End Sub

    Private Sub cMenu_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cMenu.Closed
        DontClose = False
    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        frmSettings.Show()
    End Sub

    Private Sub mnuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        PlayBack()
    End Sub

    Private Sub mnuStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStop.Click
        StopMusic()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        beenden()
    End Sub

End Class
