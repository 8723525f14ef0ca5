''' <summary>
''' Loads a line-based script from dj.txt into DJsrc and runs it one line per DJline call, starting
''' again at the first line after the last. Each line is a bare command or "command=parameter", and
''' "wait" sets the WarteBisZeit target and switches on Form1's timer. LoadDJsource must run before
''' DJline, which reads DJsrc.
''' </summary>
Module DjScript
    Public CurrentLine As Long = 0
    Public WarteBisZeit As DateTime

    Sub LoadDJ()
        Dim loadOnStart As Boolean = AppData.LoadSettings("dj", 0)
        Dim p As String = APPPATH & "\dj.txt"
        ' If dj.txt is missing, DJsource keeps whatever it already held.
        If IO.File.Exists(p) Then DJsource = AppData.Laden(p)
        If loadOnStart Then
            LoadDJsource()
            DJline()
        End If
    End Sub

    Sub LoadDJsource()
        CurrentLine = 0
        DJsrc.Clear()
        Dim a() As String = DJsource.Split(vbLf)
        For Each l As String In a
            DJsrc.Add(Trim(l))
        Next
    End Sub

    Sub DJline()
        If CurrentLine = 0 Then CurrentLine = 1
        ' CurrentLine is 1-based while DJsrc is 0-based; with 3 lines, 4 wraps back to 1.
        If CurrentLine = DJsrc.Count + 1 Then CurrentLine = 1
        DJparse(DJsrc(CurrentLine - 1).ToString)
        CurrentLine += 1
    End Sub

    Sub DJparse(t As String)
        If InStr(t, "=") > 0 Then
            ' The limit of 2 keeps later "=" in the parameter, so "msgbox=a=b" shows "a=b".
            Dim spt() As String = t.Split(New Char() {"="c}, 2)
            ExecuteCommand(spt(0), spt(1))
        Else
            ExecuteCommand(t)
        End If
    End Sub

    Sub ExecuteCommand(cmd As String, Optional par As String = "")
        cmd = Trim(cmd)

        ' Unknown commands match no case and do nothing.
        Select Case cmd
            Case "test"
                MsgBox("ExploRadio DJ TEST OK")
            Case "msgbox"
                MsgBox(par)
            Case "wait"
                DJwait(par)
        End Select

    End Sub

    Sub DJwait(par As String)
        Try
            ' "wait=5" sets the target five seconds from now; an unparsable value leaves the timer
            ' untouched.
            WarteBisZeit = DateAdd(DateInterval.Second, Double.Parse(par), Now)
            Form1.djTimer.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

End Module
