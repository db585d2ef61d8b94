''' <summary>
''' Checks the window behaviour of frmMain rather than its arithmetic: the start state, which
''' controls each test type shows, the key filters, the menu commands and the message that stops a
''' roll with bad input. Modal windows go through AnswerModal, so a test answers or closes them
''' instead of blocking.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub MainWindowComesUpInNormalMode()
        Dim f As frmMain = ShownMain()
        Assert.Equal("EPDice v. 0.1", f.Text)
        Assert.True(f.rdoNormal.Checked)
        Assert.True(f.txtTarget1.Visible)
        Assert.True(f.btnRoll.Visible)
        Assert.False(f.grpMOS.Visible)
        Assert.False(f.grpTaskTimeframe.Visible)
        Assert.False(f.pnlOpposed.Visible)
        Assert.False(f.grpDamage.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub HelpAboutShowsNameAndVersionAndOkCloses()
        Dim f As frmMain = ShownMain()
        Dim shown As String = ""
        Dim about As Form = AnswerModal(
            Sub() f.mnuAboutToolStripMenuItem.PerformClick(),
            Sub(d)
                Dim a As frmAbout = CType(d, frmAbout)
                shown = a.lblProductName.Text & " " & a.lblVersion.Text
                a.btnOK.PerformClick()
            End Sub)
        ' The About box joins the product name with a two-part version, so it must read 0.1, as
        ' the main title does.
        Assert.Equal("EPDiceRoller Version 0.1", shown)
        Assert.Equal(DialogResult.OK, about.DialogResult)
        Assert.True(f.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClearHistoryWithTextSelected()
        Dim f As frmMain = ShownMain()
        For i As Integer = 1 To 3
            f.btnRoll.PerformClick()
        Next
        ' Focus and a full selection are set and pending messages are pumped first, so clearing is
        ' tested while the history holds selected text.
        f.rtxtHistory.Focus()
        f.rtxtHistory.SelectAll()
        Application.DoEvents()
        f.ClearHistoryToolStripMenuItem.PerformClick()
        Assert.Equal("", f.rtxtHistory.Text)
        f.btnRoll.PerformClick()
        Assert.StartsWith("Char1 rolled a ", LastEntry(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub FileExitClosesMainWindow()
        Dim f As frmMain = ShownMain()
        f.mnuExitToolStripMenuItem.PerformClick()
        ' Exit closes the window, and a shown modeless form is disposed when it closes.
        Assert.True(f.IsDisposed)
    End Sub

    <Theory>
    <InlineData("rdoSimple", "grpTarget1 grpMoxieInvert")>
    <InlineData("rdoMargin", "grpTarget1 grpMoxieInvert grpMOS")>
    <InlineData("rdoTask", "grpTarget1 grpMoxieInvert grpTaskTimeframe")>
    <InlineData("rdoOpposed", "grpTarget1 grpMoxieInvert pnlOpposed btnMox2 btnMoxBoth")>
    <InlineData("rdoDamage", "grpDamage")>
    Public Sub TestTypeShowsItsFields(ByVal radio As String, ByVal shown As String)
        Dim f As frmMain = ShownMain()
        CType(f.Controls.Find(radio, True)(0), RadioButton).Checked = True
        ' Each of the eight controls must be visible exactly when the row lists it, so a control
        ' left showing from another type also fails.
        For Each name As String In {"grpTarget1", "grpMoxieInvert", "grpMOS", "grpTaskTimeframe", "pnlOpposed", "btnMox2", "btnMoxBoth", "grpDamage"}
            Assert.True(f.Controls.Find(name, True)(0).Visible = shown.Split(" "c).Contains(name), name)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub KeyFiltersAndEnterInTarget()
        Dim f As frmMain = ShownMain()
        Assert.False(Refused(f.txtTarget1, "7"c))
        ' ChrW(8) is Backspace, which the digit filter must let through.
        Assert.False(Refused(f.txtTarget1, ChrW(8)))
        Assert.True(Refused(f.txtTarget1, "a"c))
        Assert.True(Refused(f.txtTarget1, "-"c))
        ' Of these three boxes, only AP takes a minus sign and only the timeframe box takes a
        ' point.
        Assert.False(Refused(f.txtAP, "-"c))
        Assert.True(Refused(f.txtAP, "."c))
        Assert.False(Refused(f.txtTimeframe, "."c))
        Assert.True(Refused(f.txtTimeframe, "-"c))
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtTarget1, {New KeyEventArgs(Keys.Enter)})
        Assert.True(f.btnRoll.Focused)
        f.Close()
    End Sub

    ''' <summary>
    ''' Text that the filters allow can still be malformed: 1.2.3 has two points and 5- has a
    ''' trailing minus, and both must stop the roll as an empty box does.
    ''' </summary>
    <Theory>
    <InlineData("rdoNormal", "txtTarget1", "", "No Target Number")>
    <InlineData("rdoOpposed", "txtTarget2", "", "No Target Number")>
    <InlineData("rdoMargin", "txtMOS", "", "No MOS Minimum Number")>
    <InlineData("rdoTask", "txtTimeframe", "", "No Time Frame")>
    <InlineData("rdoTask", "txtTimeframe", "1.2.3", "No Time Frame")>
    <InlineData("rdoDamage", "txtDamageDice", "", "Missing Damage Parameters")>
    <InlineData("rdoDamage", "txtAP", "5-", "Missing Damage Parameters")>
    Public Sub EmptyOrBadFieldStopsTheRoll(ByVal radio As String, ByVal box As String, ByVal text As String, ByVal title As String)
        Dim f As frmMain = ShownMain()
        CType(f.Controls.Find(radio, True)(0), RadioButton).Checked = True
        f.Controls.Find(box, True)(0).Text = text
        ' The message is closed unanswered; its title names what was missing, and the empty
        ' history shows that no roll was made.
        Dim message As Form = AnswerModal(Sub() f.btnRoll.PerformClick(), Sub(d) d.Close())
        Assert.Equal(title, message.Text)
        Assert.Equal("", f.rtxtHistory.Text)
        f.Close()
    End Sub

End Class
