''' <summary>
''' Settings window that reads stored preferences on load and writes each change back through
''' AppData as soon as a control changes. Load sets the transparency slider, runs translator to fill
''' the localized captions and the bitrate list, then restores the colour, autostart and language
''' choices. Changing the language saves it, reloads the strings and retranslates this form and
''' Form1. The transparency and colour controls show frmWheeler so the effect can be seen, setting
''' AppData.BleibOben, which closing this form clears.
''' </summary>
Public Class frmSettings

    Private Sub cBitrate1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBitrate1.SelectedIndexChanged
        ' The stored value is the list position: 0 = all, 1 = low, 2 = high, following the order
        ' translator adds the items.
        AppData.SaveSettings("bitrate", cBitrate1.SelectedIndex)
    End Sub


    Sub translator()
        Me.Text = lng.lng_settings

        Label2.Text = lng.lng_stream_quality
        cAutostart.Text = lng.lng_autostart
        Button1.Text = lng.lng_close

        ' Items are rebuilt on each call so a language switch relabels them; the stored index can
        ' only be restored after all three are added, or it would be out of range.
        cBitrate1.Items.Clear()
        cBitrate1.Items.Add(lng.lng_quality_all)
        cBitrate1.Items.Add(lng.lng_quality_low)
        cBitrate1.Items.Add(lng.lng_quality_high)
        gSystem.Text = lng.lng_system

        gAppearance.Text = lng.lng_appearance
        Label1.Text = lng.lng_background_color

        cBitrate1.SelectedIndex = AppData.LoadSettings("bitrate", 0)
        lbl_trans.Text = lng.lng_transparency

    End Sub

    Private Sub frmSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AppData.BleibOben = False
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tTrans.Value = AppData.iTrans

        translator()
        ' The colour is stored as a packed ARGB integer, with opaque white's value as the default
        ' when nothing is saved.
        Dim Mycol As Color = Color.FromArgb(CInt(AppData.LoadSettings("color", Color.White.ToArgb)))

        pColor.BackColor = Mycol
        ' Assigning the state can raise CheckedChanged, which adds or removes the autorun entry to
        ' match.
        cAutostart.CheckState = AppData.IsAutorun
        cLanguage.Items.Clear()
        cLanguage.Items.Add("English")
        cLanguage.Items.Add("German")
        cLanguage.Items.Add("Polish")

        ' Only "de" and "pl" pick another name; "en", an empty value or any unknown code leaves
        ' English.
        Dim setlng As String = "English"

        Dim f As String = AppData.LoadSettings("language", lng.SPRACHE)
        If f = "de" Then
            setlng = "German"
        End If

        If f = "pl" Then
            setlng = "Polish"
        End If

        If f = "en" Or f = "" Then
            setlng = "English"
        End If

        cLanguage.Text = setlng

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cAutostart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAutostart.CheckedChanged

        ' Only Checked and Unchecked act; an Indeterminate state changes nothing.
        If cAutostart.CheckState = CheckState.Checked Then
            AppData.AddToAutorun()
        End If
        If cAutostart.CheckState = CheckState.Unchecked Then
            AppData.RemoveAutorun()
        End If

    End Sub

    Private Sub tTrans_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tTrans.Scroll
        If frmWheeler.Visible = False Then
            AppData.BleibOben = True
            frmWheeler.Visible = True
        End If

        ' The preview window is updated first, then the value is kept in memory and saved.
        frmWheeler.SetTrans(tTrans.Value)
        AppData.iTrans = tTrans.Value

        AppData.SaveSettings("trans", AppData.iTrans)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Do you want to see ExploRadio in your language? You can help! Contact us @ support@vendor.example for more information.")
        Me.Close()
    End Sub

    Private Sub pColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pColor.Click

        If cdi.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pColor.BackColor = cdi.Color
            AppData.MeineFarbe = cdi.Color

            If frmWheeler.Visible = False Then
                AppData.BleibOben = True
                frmWheeler.Visible = True
            End If
            frmWheeler.ReloadColors()

        End If

    End Sub

    Private Sub pColor_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pColor.Paint
        ' Saving on every repaint stores the new BackColor, since assigning it in pColor_Click
        ' causes a repaint.
        AppData.SaveSettings("color", pColor.BackColor.ToArgb)
    End Sub

    Private Sub cEvery_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lnkCheckNow_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        AppData.ShowMeUpdate = True
        Form1.CheckUpdate()
    End Sub

    Private Sub cLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cLanguage.SelectedIndexChanged

        ' An unmatched display name falls back to "en".
        Dim newlng As String = "en"
        If cLanguage.Text = "English" Then
            newlng = "en"
        End If

        If cLanguage.Text = "German" Then
            newlng = "de"
        End If

        If cLanguage.Text = "Polish" Then
            newlng = "pl"
        End If

        AppData.SaveSettings("language", newlng)
        ' SPRACHE must be set before GetSprache reloads the strings, and both before the
        ' translator calls read them.
        lng.SPRACHE = newlng
        lng.GetSprache()
        translator()
        Form1.translator()


    End Sub


End Class
