Imports System.Reflection
Imports ExploRadio

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    Private Started As Boolean = False

    ' Starts the directory stand-in once (it points the settings "directory" and "update" at
    ' itself), then the program's main form through its default instance, as My.Application does.
    Function Main() As Form1
        If Not Started Then
            Global.Directory.Program.Run(8099)
            Started = True
        End If
        AppData.SaveSettings("bitrate", 0)
        Dim f As Form1 = Global.ExploRadio.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Return f
    End Function

    ' The strip, open as the top edge opens it.
    Function Strip() As frmWheeler
        Dim w As frmWheeler = Global.ExploRadio.My.MyProject.Forms.frmWheeler
        If Not w.Visible Then w.Show()
        Cursor.Position = New Point(10, 10)
        Return w
    End Function

    ' Runs a form's private event handler, as the control's event would.
    Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, If(e, EventArgs.Empty)})
    End Sub

    Function Names(ByVal lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Sub Search(ByVal text As String)
        Strip().tGenre.Text = text
        Raise(Strip(), "tGenre_KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub
End Module
