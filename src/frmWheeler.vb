''' <summary>
''' Mini player window that mirrors the player in Form1: TitleTimer's tick pulls the title, elapsed
''' time, buffering state and link text from Form1.wmp and closes the window through Form1 once the
''' cursor leaves it. Clicks on the station list, the buttons and the volume panels are forwarded to
''' Form1's controls and methods. SELITEM and SELITEM_LAST pass list selection between LV_Click and
''' the timer. oPenTimer fades the window in toward iTrans or out until it closes, with the
''' direction kept in wirdAngezeigt. Typing a genre in tGenre starts a search in Form1 and hides
''' this window.
''' </summary>
Public Class frmWheeler
    ''' <summary>
    ''' v is untyped, so any numeric percentage works: 80 gives opacity 0.8, and 0 falls back to 30,
    ''' giving 0.3 instead of an invisible window.
    ''' </summary>
    Sub SetTrans(ByVal v)
        If v = 0 Then
            v = 30
        End If
        Me.Opacity = (v / 100)
    End Sub
    Sub ReloadColors()
        Me.BackColor = MeineFarbe
        Me.Panel2.BackColor = MeineFarbe
        Me.Button1.BackColor = MeineFarbe
        Me.Button5.BackColor = MeineFarbe
    End Sub


    Private Sub frmWheeler_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmWheeler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetTrans(iTrans)

        ' The text stays empty until the first TitleTimer tick fills it with the listener count or
        ' WERBETEXT.
        Me.AdLink.Text = ""
        ' AdLink lies under lblRadio and lblTimer: in front of lblRadio and behind lblTimer, it shows
        ' between them.
        Me.AdLink.BringToFront()
        Me.lblTimer.BringToFront()

        ReloadColors()

        ' Pinning the window at the screen origin lets TitleTimer compare screen cursor
        ' coordinates directly with Height and Width.
        Me.Left = 0
        Me.Top = 0
        UpdateTitle()
        ' The search box starts from Form1's current search, so editing continues from it.
        Me.tGenre.Text = Form1.txtSearch.Text
        DrawLV()
        Form1.Shoutcast2List2()
        ' Collapses the form to the header strip above the list. ShowHideLV later toggles between
        ' 70 and the full 314.
        Me.Height = Me.LV.Top
        Me.LV.Width = Me.Width
        UpdateRadioname()
        Translator()
        Form1.VolState()
    End Sub
    Sub Translator()

    End Sub
    Sub DrawLV()
        ' ListView.Clear removes columns as well as items, so calling DrawLV again does not
        ' duplicate columns.
        LV.Clear()
        With Me.LV
            .Columns.Add("bName", "Station", 300)
            .Columns.Add("bRate", "Rate")
            .Columns.Add("bGenre", "Genre", 150)
            ' Width 0 keeps the column present but hidden.
            .Columns.Add("bCT", "Now playing", 0)
            .Columns.Add("bLC", "User")
        End With
    End Sub



    Private Sub TitleTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleTimer.Tick
        ' SELITEM is only applied when it differs from SELITEM_LAST, so a selection is set once
        ' rather than on every tick.
        If Me.LV.Items.Count > 0 Then
            If SELITEM <> SELITEM_LAST Then
                Me.LV.Items(SELITEM).Selected = True
                SELITEM_LAST = SELITEM
            End If
        End If

        UpdateTitle()

        ' With the window at (0,0), the cursor is outside it when its Y passes Height or its X
        ' passes Width. With Height 70, a cursor at Y 120 closes the window unless BleibOben is
        ' set.
        If Not DontClose Then
            Dim cursorPos As System.Drawing.Point = System.Windows.Forms.Cursor.Position

            If ((cursorPos.Y > Me.Height) Or (cursorPos.X > Me.Width)) And BleibOben = False Then
                Form1.WheelerClose()
            End If
        End If

        ' This also hides the loader that tGenre_KeyDown shows, once buffering has ended.
        If Form1.wmp.playState = WMPLib.WMPPlayState.wmppsBuffering Then
            pLoader.Visible = True
        Else
            pLoader.Visible = False
        End If

        ' With GOD set, the link shows today's listener count instead of the ad text.
        If GOD Then
            Me.AdLink.Text = "Today: " & TodayListeners
        Else
            Me.AdLink.Text = WERBETEXT
        End If


    End Sub

    Sub UpdateTime()

        ' Any exception while reading the position is swallowed, leaving the last time shown.
        Try

            lblTimer.Text = ConvertTime(Form1.wmp.Ctlcontrols.currentPosition)


        Catch ex As Exception

        End Try

    End Sub
    Sub UpdateTitle()
        ' Title and time change only while playing; when paused or stopped they keep their last
        ' values.
        If Form1.wmp.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            lblTitle.Text = Form1.wmp.currentMedia.name
            UpdateTime()

        End If

    End Sub

    Private Sub frmWheeler_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
    End Sub

    Private Sub Panel1_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click
        ShowHideLV()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.PlayNext()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.StopMusic()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.PlayBack()
    End Sub

    Private Sub tGenre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tGenre.KeyDown


        ' One or two characters are ignored, while empty text is allowed and shows "My Radio".
        If e.KeyCode = Keys.Enter Then
            ' For lengths 1 and 2, SuppressKeyPress stays false and nothing is searched.
            If tGenre.Text.Length < 3 And tGenre.Text.Length > 0 Then
                Exit Sub
            End If
            pLoader.Visible = True
            ' Form1.txtSearch must be set first, because SearchStation and UpdateRadioname both
            ' read it.
            Form1.txtSearch.Text = tGenre.Text
            Form1.SearchStation(False)
            UpdateRadioname()
            HideSearch()
            Me.Hide()
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Builds the label from Form1's search text: "Jazz" gives "Jazz Radio".
    ''' </summary>
    Sub UpdateRadioname()
        Dim sTxt As String = Form1.txtSearch.Text
        If sTxt = "" Then
            Me.lblRadio.Text = "My Radio"
        Else
            Me.lblRadio.Text = sTxt & " Radio"
        End If
    End Sub

    Private Sub tGenre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tGenre.TextChanged


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.beenden()
    End Sub

    Private Sub LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.Click
        Try
            If LV.SelectedItems.Count > 0 Then
                isNewSong = True
                ' The same index selects the row in Form1.LV, so the two lists must hold stations
                ' in the same order. Setting SELITEM here lets TitleTimer reselect it. Any
                ' exception, such as a missing row, is swallowed.
                SELITEM = LV.SelectedItems(0).Index
                Form1.LV.Items(SELITEM).Selected = True
                Form1.StartStation(Me.LV.SelectedItems(0).Tag)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The height switches between 70 and 314, and ShowListe records whether the list is shown.
    ''' </summary>
    Sub ShowHideLV()
        If Me.LV.Visible Then
            Me.Height = 70
            Me.LV.Visible = False
            ShowListe = False
        Else
            Me.LV.Visible = True
            Me.Height = 314
            ShowListe = True
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Turns the screen mouse position into coordinates relative to the form, shifted 5 left
        ' and 23 up. A mouse at (200,40) with the form at (0,0) gives (195,17).
        Dim WhX As Integer = (Control.MousePosition.X - Location.X) - 5
        Dim WhY As Integer = (Control.MousePosition.Y - Location.Y) - 23
        Dim pMenu As New System.Drawing.Point(WhX, WhY)
        Form1.cMenu.Show(Me, pMenu)
    End Sub

    Private Sub Panel2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseClick
    End Sub

    Private Sub Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown

        ' e.Location is relative to Panel2, so adding Panel2.Top gives the click height in the
        ' parent. With Panel2.Height 50 and y 10, the volume is 100-20=80. Moving Panel2 to y
        ' makes its top mark the level.
        Dim y As Integer = (e.Location.Y + Panel2.Top)
        Dim newVol As Integer = 100 - ((y * 100) / Panel2.Height)
        Panel2.Top = y
        Form1.tVolume.Value = newVol
        Form1.wmp.settings.volume = newVol
    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
    End Sub
    ''' <summary>
    ''' Lets other code move the volume marker. Exceptions are swallowed.
    ''' </summary>
    Sub ChangeVolPos(ByVal y As Integer)
        Try
            Panel2.Top = y
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        ' Here e.Location is already relative to Panel1, but Panel2.Height still sets the scale.
        Dim y As Integer = e.Location.Y
        Dim newVol As Integer = 100 - ((y * 100) / Panel2.Height)
        Panel2.Top = y
        Form1.tVolume.Value = newVol
        Form1.wmp.settings.volume = newVol
    End Sub

    Private Sub AdLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AdLink.LinkClicked
        Try
            System.Diagnostics.Process.Start(WERBELINK)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono on Linux finds no program for an address: xdg-open opens it in the browser.
            System.Diagnostics.Process.Start("xdg-open", WERBELINK)
        End Try
        ' The window closes after the link is opened.
        Me.Close()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.wmp.Ctlcontrols.stop()
    End Sub
    ''' <summary>
    ''' OPA is the current fade opacity in percent. wirdAngezeigt selects fade-in when True and
    ''' fade-out when False.
    ''' </summary>
    Dim OPA As Integer = 0
    Dim wirdAngezeigt As Boolean = True
    Private Sub oPenTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oPenTimer.Tick

        If wirdAngezeigt Then
            OPA = OPA + 10
            Me.Opacity = OPA / 100
            ' Fade-in steps 10 per tick and stops once OPA lands above iTrans-15 and at most
            ' iTrans-5, then snaps to iTrans. With iTrans 80, OPA 70 falls in 66..75, so opacity
            ' ends at 0.80; with 75, OPA 70 falls in 61..70.
            If OPA <= (iTrans - 5) And OPA > (iTrans - 15) Then
                Me.Opacity = iTrans / 100
                oPenTimer.Enabled = False
            End If
        Else
            ' The fade-out ends when OPA falls within 2..19. Starting from 70, it steps 60, 50 and
            ' so on until it reaches 10, then the window closes.
            OPA = OPA - 10
            Me.Opacity = OPA / 100
            If OPA < 20 And OPA > 1 Then
                oPenTimer.Enabled = False
                Close()
            End If

        End If
    End Sub

    Private Sub lblRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRadio.Click

    End Sub

    Private Sub lblRadio_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRadio.MouseMove
        ' Hovering over the station label swaps it for the search box.
        ShowSearch()
    End Sub
    Sub ShowSearch()
        lblRadio.Visible = False
        tGenre.Visible = True
        ' The box takes the label's place, and SelectAll lets typing replace the old search.
        tGenre.Left = Me.lblRadio.Left
        tGenre.SelectAll()
        tGenre.Focus()

    End Sub
    Sub HideSearch()
        ' Reverses ShowSearch and is called after a search has been submitted.
        lblRadio.Visible = True
        tGenre.Visible = False
        tGenre.Left = Me.lblRadio.Left

    End Sub
End Class
