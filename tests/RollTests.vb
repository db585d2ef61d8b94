''' <summary>
''' Checks the report frmMain writes to its history for each test type by comparing the newest entry
''' with the expected text. Most tests fix the dice through Replay, which stores digits as the last
''' roll and clicks the Char1 Moxie button, so the outcome is known. Tests that click Roll instead
''' check only the shape and arithmetic of a random result. Each test opens its own window and
''' closes it at the end.
''' </summary>
Public Class RollTests

    <Fact>
    Public Sub NormalRollIsReportedAgainstTarget()
        Dim f As frmMain = ShownMain()
        f.btnRoll.PerformClick()
        Dim entry As String = LastEntry(f)
        Dim n As Integer = Rolled(entry, "Char1")
        ' The target box is not set here, so the check relies on it starting at 50; a roll of 37,
        ' for example, must end with MOS 13.
        If n <= 50 Then
            Assert.EndsWith("Success!!! MOS was " & (50 - n) & ".", entry)
        Else
            Assert.EndsWith("Failure. MOF was " & (n - 50) & ".", entry)
        End If
        f.Close()
    End Sub

    ''' <summary>
    ''' Each row pairs a roll with its report at minimum MOS 20: at target 50 a roll of 20 gives MOS
    ''' 30 and reads as Excellent, while the doubled rolls 11, 55 and 99 are reported as CRITICAL.
    ''' </summary>
    <Theory>
    <InlineData("rdoNormal", "50", 20, "An Excellent Success!!! MOS was 30.")>
    <InlineData("rdoNormal", "50", 11, "A CRITICAL Excellent Success!!! MOS was 39.")>
    <InlineData("rdoNormal", "50", 80, "A Severe Failure. MOF was 30.")>
    <InlineData("rdoNormal", "50", 55, "A CRITICAL Failure. MOF was 5.")>
    <InlineData("rdoNormal", "100", 99, "A CRITICAL Failure. MOF was -1.")>
    <InlineData("rdoSimple", "50", 30, "A Strong Success!!! MOS was 20.")>
    <InlineData("rdoSimple", "50", 70, "A Weak Success. MOF was 20.")>
    <InlineData("rdoMargin", "50", 30, "A Full Success!!! MOS was 20 with a minimum MOS of 20.")>
    <InlineData("rdoMargin", "50", 31, "A Partial Success!!! MOS was 19 with a minimum MOS of 20.")>
    <InlineData("rdoTask", "50", 15, "An Excellent Success!!! MOS was 35. Task will take 0.7 Hour(s).")>
    <InlineData("rdoTask", "50", 75, "A Failure. MOF was 25. Task will be recognized as failure after 0.2 Hour(s).")>
    Public Sub ReportsOfKnownRolls(ByVal radio As String, ByVal target As String, ByVal roll As Integer, ByVal report As String)
        Dim f As frmMain = ShownMain()
        CType(f.Controls.Find(radio, True)(0), RadioButton).Checked = True
        f.txtTarget1.Text = target
        f.txtMOS.Text = "20"
        f.cmbxTimeframe.Text = "Hour(s)"
        Replay(f, roll)
        Assert.Equal("Char1 rolled a " & roll & ". " & report, LastEntry(f))
        f.Close()
    End Sub

    ''' <summary>
    ''' With the units box emptied, the task time is reported in Period(s) and the typed 2 passes
    ''' through unchanged.
    ''' </summary>
    <Fact>
    Public Sub TaskWithBlankUnitsReadsPeriods()
        Dim f As frmMain = ShownMain()
        f.rdoTask.Checked = True
        f.txtTimeframe.Text = "2"
        f.cmbxTimeframe.Text = ""
        Replay(f, 45)
        Assert.EndsWith("Task will take 2 Period(s).", LastEntry(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub TaskTimeframeReadsItsPointInAnyLocale()
        Dim before As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' German culture writes decimals with a comma, yet the typed 1.5 must still be read as one
        ' and a half, and the report shows it as 1,5 in the default Minute(s).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim f As frmMain = ShownMain()
            f.rdoTask.Checked = True
            f.txtTimeframe.Text = "1.5"
            Replay(f, 45)
            Assert.EndsWith("Task will take 1,5 Minute(s).", LastEntry(f))
            f.Close()
        Finally
            ' Restored in Finally, so a failed assertion cannot leave later tests on this thread
            ' in German culture.
            Threading.Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    <Fact>
    Public Sub OpposedReportsBothAndWinner()
        Dim f As frmMain = ShownMain()
        f.rdoOpposed.Checked = True
        Replay(f, 30, 70)
        Assert.Equal("Char1 rolled a 30. A Success!!! MOS was 20. Char2 rolled a 70. A Failure. MOF was 20. Results in: Char1 wins!!!.", LastEntry(f))
        f.Close()
    End Sub

    ''' <summary>
    ''' 30 against 40 lets the higher success win, the doubled 44 and 33 beat the other success
    ''' whether it is higher or lower, and a tie or two failures give no winner.
    ''' </summary>
    <Theory>
    <InlineData(30, 40, "Char2 wins!!!")>
    <InlineData(44, 22, "Char1 wins!!!")>
    <InlineData(40, 33, "Char2 wins!!!")>
    <InlineData(30, 30, "No one wins!!!")>
    <InlineData(60, 70, "No one wins!!!")>
    Public Sub OpposedWinner(ByVal roll1 As Integer, ByVal roll2 As Integer, ByVal outcome As String)
        Dim f As frmMain = ShownMain()
        f.rdoOpposed.Checked = True
        Replay(f, roll1, roll2)
        Assert.EndsWith("Results in: " & outcome & ".", LastEntry(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub DamageRollLessArmourPlusAP()
        Dim f As frmMain = ShownMain()
        f.rdoDamage.Checked = True
        f.txtDamageDice.Text = "2"
        f.txtDamageBonus.Text = "3"
        f.txtAP.Text = "-2"
        f.txtArmor.Text = "5"
        f.btnRoll.PerformClick()
        ' Armour 5 less the 2 points of AP leaves 3, so a base of 15 must give 12 damage.
        Dim m As Match = Regex.Match(LastEntry(f), "^Rolling 2d10\+3 \(AP -2\)\. Rolled (\d+) base versus armor 5 for total of (\d+) damage\.$")
        Assert.True(m.Success, LastEntry(f))
        Dim rolledBase As Integer = Integer.Parse(m.Groups(1).Value)
        ' Two dice plus 3 span 5 to 23, which holds only if each die reads 1 to 10.
        Assert.InRange(rolledBase, 5, 23)
        Assert.Equal(Math.Max(0, rolledBase - 3), Integer.Parse(m.Groups(2).Value))
        f.Close()
    End Sub

    <Theory>
    <InlineData("-1", "0", "Rolling 0d10-1 (AP 0). Rolled -1 base versus armor 8 for total of 0 damage.")>
    <InlineData("0", "-10", "Rolling 0d10+0 (AP -10). Rolled 0 base versus armor 8 for total of 0 damage.")>
    Public Sub DamageNeverBelowZero(ByVal bonus As String, ByVal ap As String, ByVal report As String)
        Dim f As frmMain = ShownMain()
        f.rdoDamage.Checked = True
        f.txtDamageDice.Text = "0"
        f.txtDamageBonus.Text = bonus
        f.txtAP.Text = ap
        f.txtArmor.Text = "8"
        f.btnRoll.PerformClick()
        Assert.Equal(report, LastEntry(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub MoxieSwapsReplayTheLastDigits()
        Dim f As frmMain = ShownMain()
        f.rdoOpposed.Checked = True
        f.btnRoll.PerformClick()
        Dim n1 As Integer = Rolled(LastEntry(f), "Char1"), n2 As Integer = Rolled(LastEntry(f), "Char2")
        ' Swapping tens and units turns 47 into 74 and 5 into 50.
        Dim swapped1 As Integer = (n1 Mod 10) * 10 + n1 \ 10, swapped2 As Integer = (n2 Mod 10) * 10 + n2 \ 10
        f.btnMox1.PerformClick()
        Assert.Equal({swapped1, n2}, {Rolled(LastEntry(f), "Char1"), Rolled(LastEntry(f), "Char2")})
        ' Each Moxie click works on the roll last shown, so Mox2 keeps Char1 at its swapped value,
        ' and MoxBoth then swaps both back to the first roll.
        f.btnMox2.PerformClick()
        Assert.Equal({swapped1, swapped2}, {Rolled(LastEntry(f), "Char1"), Rolled(LastEntry(f), "Char2")})
        f.btnMoxBoth.PerformClick()
        Assert.Equal({n1, n2}, {Rolled(LastEntry(f), "Char1"), Rolled(LastEntry(f), "Char2")})
        f.Close()
    End Sub

End Class
