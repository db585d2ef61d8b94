''' <summary>
''' Drives frmMain as a person would: the form is shown, its buttons and menu items are clicked
''' and its history is read back.
''' </summary>
Public Module FormHelpers

    Public Function ShownMain() As frmMain
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The newest history entry, with its line breaks and spacing folded into single spaces.
    ''' </summary>
    Public Function LastEntry(ByVal f As frmMain) As String
        Dim entries() As String = Regex.Split(f.rtxtHistory.Text, "-{10,}")
        Return Regex.Replace(entries(entries.Length - 1), "\s+", " ").Trim()
    End Function

    Public Function Rolled(ByVal entry As String, ByVal charName As String) As Integer
        Return Integer.Parse(Regex.Match(entry, charName & " rolled a (\d+)\.").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Stores digits as the last roll so that the Char1 Moxie swap replays roll1 for Char1 and
    ''' roll2 for Char2.
    ''' </summary>
    Public Sub Replay(ByVal f As frmMain, ByVal roll1 As Integer, Optional ByVal roll2 As Integer = 0)
        SetField(f, "_lastResultLeft1", roll1 Mod 10)
        SetField(f, "_lastResultRight1", roll1 \ 10)
        SetField(f, "_lastResultLeft2", roll2 \ 10)
        SetField(f, "_lastResultRight2", roll2 Mod 10)
        f.btnMox1.PerformClick()
    End Sub

    Private Sub SetField(ByVal f As frmMain, ByVal name As String, ByVal value As Integer)
        GetType(frmMain).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, value)
    End Sub

    ''' <summary>
    ''' Runs open, which shows a modal window, and hands that window to answer once it is up. A
    ''' window still up on a later tick is closed, so that no test hangs. Returns the window, or
    ''' Nothing when none came up.
    ''' </summary>
    Public Function AnswerModal(ByVal open As Action, ByVal answer As Action(Of Form)) As Form
        Dim dialog As Form = Nothing
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                Dim up As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                If up Is Nothing Then
                    Return
                ElseIf up Is dialog Then
                    up.Close()
                Else
                    dialog = up
                    answer(up)
                End If
            End Sub
        ticker.Start()
        open()
        ticker.Dispose()
        Return dialog
    End Function

    ''' <summary>
    ''' Sends a typed character to a box and tells whether its key filter refused it.
    ''' </summary>
    Public Function Refused(ByVal box As Control, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.Handled
    End Function

End Module
