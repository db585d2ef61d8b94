''' <summary>
''' Runs a dice-roll calculator: the user picks a roll type with the radio buttons, fills in target
''' numbers or damage values, and each roll is added as coloured, bolded text to the history rich
''' text box. Button handlers call DoRolls. For percentile modes, DoRolls calls DoBaseRoll once per
''' character to build a 00–99 result from two 0–9 digits, plus its success, critical, margin and
''' degree flags. It then applies the selected mode's rule and passes everything to the matching
''' Report sub. Each character's last digits are kept in fields so the Mox buttons can repeat a roll
''' with the digits swapped. Damage mode skips DoBaseRoll and totals d10s against armor.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Tens (Left) and units (Right) digits of the most recent roll for Char1 and Char2. DoBaseRoll
    ''' writes them through its ByRef arguments, and the Mox handlers read them back. Until the
    ''' first roll they are all 0, so a Mox click before any roll replays the digits 0 and 0, giving
    ''' a result of 0.
    ''' </summary>
    Private _lastResultLeft1, _lastResultRight1, _lastResultLeft2, _lastResultRight2 As Integer

    ''' <summary>
    ''' One Random instance serves every percentile digit and damage die, so successive rolls draw
    ''' from a single sequence rather than from fresh generators.
    ''' </summary>
    Private _rand As New Random

#Region "Event Response Routines"

    Private Sub mnuExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExitToolStripMenuItem.Click
        ' Closing the main form ends the application's message loop.
        Me.Close()
    End Sub


    Private Sub ClearHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearHistoryToolStripMenuItem.Click
        ' Under Mono, clearing while text is selected throws inside the text box, so the
        ' selection is collapsed first.
        Me.rtxtHistory.Select(0, 0)
        Me.rtxtHistory.Clear()
    End Sub

    Private Sub mnuAboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutToolStripMenuItem.Click
        ' The About box is shown modally, so the main form waits until it is closed.
        Dim frmAb As New frmAbout
        frmAb.ShowDialog()

    End Sub

    'Restricts text boxes to be numbers only
    Private Sub txtNumberOnly_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMOS.KeyPress, txtTarget1.KeyPress, txtTarget2.KeyPress, txtDamageDice.KeyPress, txtArmor.KeyPress
        ' Char.IsControl lets Backspace and other editing keys through. Setting Handled drops the
        ' keystroke before it reaches the box. This filters typing only, so text that still fails
        ' to parse is caught by the TryParse checks in DoRolls.
        If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    'Restricts text boxes to allow negative numbers (minus symbol)
    Private Sub txtNegative_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDamageBonus.KeyPress, txtAP.KeyPress
        ' The minus sign is accepted at any position, so input such as "5-" can be typed. It then
        ' fails Integer.TryParse in DoRolls, which shows the missing-parameters message instead of
        ' rolling.
        If Not (e.KeyChar = "-"c Or Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    'Restricts text boxes to be numbers and decimal points only
    Private Sub txtDecimal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeframe.KeyPress
        ' More than one point can be typed here. Such text is rejected later by Double.TryParse in
        ' the task branch of DoRolls.
        If Not (e.KeyChar = "."c Or Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtTarget1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTarget1.KeyDown, txtTarget2.KeyDown
        ' Enter in either target box only moves focus to the Roll button and does not roll by
        ' itself.
        If (e.KeyCode = Keys.Enter) Then
            btnRoll.Focus()
        End If
    End Sub

    'Sets visibility of checkboxes and relevant game elements based on whether they are checked
    Private Sub rdo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNormal.CheckedChanged, rdoOpposed.CheckedChanged, rdoSimple.CheckedChanged, rdoMargin.CheckedChanged, rdoTask.CheckedChanged, rdoDamage.CheckedChanged
        ' This handler fires twice on every switch, once for the button being cleared and once for
        ' the button being set. Both passes are harmless because every visibility is recomputed
        ' from the current Checked states rather than from the sender.
        grpMOS.Visible = rdoMargin.Checked
        pnlOpposed.Visible = rdoOpposed.Checked
        ' The Mox buttons for the second character and for both characters only make sense with
        ' two rolls, so they are tied to opposed mode. btnMox1 stays visible in every percentile
        ' mode.
        btnMox2.Visible = rdoOpposed.Checked
        btnMoxBoth.Visible = rdoOpposed.Checked
        grpTaskTimeframe.Visible = rdoTask.Checked

        ' Damage mode has no target number and no digits to swap, so the target and Mox groups are
        ' hidden while the damage inputs are shown.
        grpDamage.Visible = rdoDamage.Checked
        grpTarget1.Visible = Not rdoDamage.Checked
        grpMoxieInvert.Visible = Not rdoDamage.Checked

    End Sub

    Private Sub btnRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoll.Click
        ' With no arguments, every digit takes the optional default -1, which tells DoBaseRoll to
        ' roll fresh digits.
        Me.DoRolls()
    End Sub

    Private Sub btnMox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMox1.Click
        ' Swaps Char1's last tens and units digits and passes Char2's unchanged. For example, a
        ' last Char1 roll of 72 is replayed as 27 and judged against the current target and mode.
        ' Char2, if rolled, repeats its previous result exactly.
        Me.DoRolls(_lastResultRight1, _lastResultLeft1, _lastResultLeft2, _lastResultRight2)
    End Sub

    Private Sub btnMox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMox2.Click
        ' Swaps only Char2's digits and replays Char1's last roll unchanged, so an opposed contest
        ' is re-judged with just the second result reversed.
        Me.DoRolls(_lastResultLeft1, _lastResultRight1, _lastResultRight2, _lastResultLeft2)
    End Sub

    Private Sub btnMoxBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoxBoth.Click
        ' Swaps both characters' digits at once. For example, Char1 38 and Char2 61 become 83 and
        ' 16.
        Me.DoRolls(_lastResultRight1, _lastResultLeft1, _lastResultRight2, _lastResultLeft2)
    End Sub

#End Region

#Region "Functional Sub Routines"

    'Processes all rolls, based on the settings for the window
    Private Sub DoRolls(Optional ByVal ResLeft1 As Integer = -1,
                        Optional ByVal ResRight1 As Integer = -1,
                        Optional ByVal ResLeft2 As Integer = -1,
                        Optional ByVal ResRight2 As Integer = -1)

        ' Each optional digit argument of DoRolls is either a fixed 0–9 digit to reuse or -1,
        ' which can never be a real digit, meaning roll fresh. The percentile branch always rolls
        ' Char1 first and uses the radio buttons in the order Normal, Simple, Margin, Task,
        ' Opposed to choose the rule. Only Opposed rolls a second character.
        If Not Me.rdoDamage.Checked Then

            'Roll for first char
            'Variable inits
            Dim baseTN As Integer, result As Integer, baseSucc As Boolean, critical As Boolean, MOS As Integer, excellent As Boolean, MOF As Integer, severe As Boolean

            ' Passes the stored Char1 digit fields ByRef, so this call overwrites them with the
            ' digits actually used. A later Mox click therefore swaps what was last shown, not
            ' what was last passed in.
            Me.DoBaseRoll(txtTarget1, ResLeft1, ResRight1, _lastResultLeft1, _lastResultRight1, baseTN, result, baseSucc, critical, MOS, excellent, MOF, severe)
            ' This repeats DoBaseRoll's test of the target. That sub has already shown the message,
            ' and nothing valid is available to report.
            If Not Integer.TryParse(txtTarget1.Text, baseTN) Then
                Exit Sub
            End If

            'Report based on radio buttons
            If (rdoNormal.Checked) Then
                ' Normal and Simple need nothing beyond the base roll, so the outcome flags are
                ' forwarded unchanged.
                Me.ReportNormal(result, baseSucc, critical, MOS, excellent, MOF, severe)
            ElseIf (rdoSimple.Checked) Then
                Me.ReportSimple(result, baseSucc, critical, MOS, excellent, MOF, severe)
            ElseIf (rdoMargin.Checked) Then
                'Seperate Margin roll code

                'Get a MOS minimum to test, kick error if left empty
                Dim MOSmin As Integer, succMOS As Boolean
                ' A blank or non-numeric minimum aborts the roll, but the base roll has already
                ' run by now. The stored digits are updated even though nothing is reported.
                If Not Integer.TryParse(txtMOS.Text, MOSmin) Then
                    MsgBox("You need to enter a Margin of Succes value of at least 0 in the MOS Minimum box in order to roll.", MsgBoxStyle.Critical, "No MOS Minimum Number")
                    Me.txtMOS.Focus()
                    Exit Sub
                Else
                    ' The full-margin test compares the raw result with the target lowered by the
                    ' minimum, rather than comparing MOS. For example, with target 60 and minimum
                    ' 20, a roll of 35 gives 35 <= 40, so it counts as Full. A roll of 45 passes
                    ' the base test but is only Partial. The value is also computed on failures,
                    ' but ReportMargin reads it only on the success path.
                    succMOS = result <= (baseTN - MOSmin)
                End If

                'Now send to reporting sub
                Me.ReportMargin(result, baseSucc, critical, MOS, excellent, MOF, severe, MOSmin, succMOS)
            ElseIf (rdoTask.Checked) Then
                'Seperate Task roll code

                'Get a base timefrome number and units to test, kick errior if empty
                Dim tframe As Double, tunits As String

                ' The box takes only digits and a point, so the point is read as the decimal mark
                ' whatever the locale.
                If Not Double.TryParse(txtTimeframe.Text, NumberStyles.Float, CultureInfo.InvariantCulture, tframe) Then
                    MsgBox("You need to enter a numerical timeframe in the Task Base Timeframe textbox.", MsgBoxStyle.Critical, "No Time Frame")
                    txtTimeframe.Focus()
                    Exit Sub
                Else
                    ' The unit text gets a leading space so it can be appended straight after the
                    ' number in the report. An empty combo box falls back to a generic unit name.
                    tunits = " " & cmbxTimeframe.Text
                    If cmbxTimeframe.Text = "" Then
                        tunits = " Period(s)"
                    End If

                End If

                'Get the MOS/MOF ratio
                If baseSucc Then
                    Dim ratio As Integer
                    ' MOS / 10 is floating division in VB, so Floor keeps only whole tens. For
                    ' example, MOS 25 gives 2.5, which floors to 2.
                    ratio = Math.Floor(MOS / 10)

                    ' Each full 10 points of MOS cuts the time by 10%. For example, with a base of
                    ' 10 hours and MOS 25 (ratio 2), the time is 10 × 0.8 = 8 hours. MOS below 10
                    ' leaves the base time unchanged.
                    tframe = tframe * (1 - (ratio * 0.1))
                Else
                    Dim ratio As Integer
                    ratio = Math.Floor(MOF / 10)

                    ' On failure the timeframe becomes the time after which failure is recognised,
                    ' at 10% of the base per full 10 points of MOF. For example, a base of 10
                    ' hours with MOF 35 (ratio 3) gives 3 hours, and MOF below 10 gives 0.
                    tframe = tframe * (ratio * 0.1)
                End If

                'Send to Reporting
                Me.ReportTask(result, baseSucc, critical, MOS, excellent, MOF, severe, tframe, tunits)
            ElseIf (rdoOpposed.Checked) Then

                'Roll for 2nd char
                'Variable inits
                Dim baseTN2 As Integer, result2 As Integer, baseSucc2 As Boolean, critical2 As Boolean, MOS2 As Integer, excellent2 As Boolean, MOF2 As Integer, severe2 As Boolean

                ' Char2 uses its own target box and its own stored digit fields, so the two
                ' characters' digits never mix.
                Me.DoBaseRoll(txtTarget2, ResLeft2, ResRight2, _lastResultLeft2, _lastResultRight2, baseTN2, result2, baseSucc2, critical2, MOS2, excellent2, MOF2, severe2)
                ' This is the same re-test as for Char1. When it fails, Char1 has already been
                ' rolled and stored but nothing is reported.
                If Not Integer.TryParse(txtTarget2.Text, baseTN2) Then
                    Exit Sub
                End If

                'Sending roll info to Reporting variables for opposed rolls
                Dim char1Wins As Boolean, char2Wins As Boolean

                'Set win based on success/crit info
                If baseSucc And Not baseSucc2 Then
                    ' A lone success beats a failure whatever the numbers or criticals are.
                    char1Wins = True
                    char2Wins = False
                ElseIf Not baseSucc And baseSucc2 Then
                    ' This mirrors the case above with Char2 as the only success.
                    char1Wins = False
                    char2Wins = True
                ElseIf baseSucc And baseSucc2 Then
                    If critical And critical2 Then
                        ' Between two critical successes the higher roll wins. For example, 66
                        ' beats 33. Equal results leave both flags False, which is reported as no
                        ' winner.
                        If result > result2 Then
                            char1Wins = True
                            char2Wins = False
                        ElseIf result < result2 Then
                            char1Wins = False
                            char2Wins = True
                        Else
                            char1Wins = False
                            char2Wins = False
                        End If
                    ElseIf critical Then
                        ' A critical success beats a plain success even when the plain success
                        ' rolled higher. For example, a critical 22 beats a plain 57.
                        char1Wins = True
                        char2Wins = False
                    ElseIf critical2 Then
                        char1Wins = False
                        char2Wins = True
                    Else
                        ' Between two plain successes the higher roll wins, as long as it is still
                        ' within its own target.
                        If result > result2 Then
                            char1Wins = True
                            char2Wins = False
                        ElseIf result < result2 Then
                            char1Wins = False
                            char2Wins = True
                        Else
                            char1Wins = False
                            char2Wins = False
                        End If
                    End If
                End If

                'Send to reporting
                Me.ReportOpposed(result, baseSucc, critical, MOS, excellent, MOF, severe, char1Wins, _
                                 result2, baseSucc2, critical2, MOS2, excellent2, MOF2, severe2, char2Wins)
            End If

        Else

            'Do a Damage diceroll
            'Get the necessary values
            Dim diceNum As Integer, diceBonus As Integer, AP As Integer, Armor As Integer, baseDamage As Integer, damage As Integer
            ' The Or operators do not short-circuit, so all four TryParse calls run. Any single
            ' failure still produces the one combined message.
            If Not Integer.TryParse(txtDamageDice.Text, diceNum) Or _
                Not Integer.TryParse(txtDamageBonus.Text, diceBonus) Or _
                Not Integer.TryParse(txtAP.Text, AP) Or _
                Not Integer.TryParse(txtArmor.Text, Armor) Then
                MsgBox("You need to enter a value for each of the damage parameters to roll damage.", MsgBoxStyle.Critical, "Missing Damage Parameters")
                Exit Sub
            End If

            Dim ValArmor As Integer
            ' AP is added to Armor, so a negative AP lowers effective armor, and the result is
            ' floored at 0. For example, Armor 5 with AP -2 gives 3, and Armor 2 with AP -4 gives
            ' 0.
            ValArmor = Armor + AP
            If ValArmor < 0 Then
                ValArmor = 0
            End If

            ' The flat bonus is the starting total, so a dice count of 0 yields just the bonus.
            baseDamage = diceBonus

            For num As Integer = 1 To diceNum
                ' The upper bound of Next is exclusive, so each die is 1–10. For example, 2 dice
                ' rolling 7 and 4 with a bonus of 3 give a base of 14.
                baseDamage = baseDamage + _rand.Next(1, 11)
            Next

            ' Continuing the example, 14 - 3 = 11 damage. A result below zero is reported as 0,
            ' never as negative damage.
            damage = baseDamage - ValArmor
            If damage < 0 Then
                damage = 0
            End If

            'Now send to reporting
            Me.ReportDamage(diceNum, diceBonus, AP, Armor, baseDamage, damage)

        End If

    End Sub

    'Actual roll function, used for both chars
    Private Sub DoBaseRoll(ByVal InputTarget As TextBox, ByVal InputResLeft As Integer, ByVal InputResRight As Integer, ByRef resultLeft As Integer, ByRef resultRight As Integer, _
                           ByRef baseTN As Integer, ByRef result As Integer, ByRef baseSucc As Boolean, ByRef critical As Boolean, ByRef MOS As Integer, ByRef excellent As Boolean, _
                           ByRef MOF As Integer, ByRef severe As Boolean)

        'Set baseTN number or error if empty
        If Not Integer.TryParse(InputTarget.Text, baseTN) Then
            ' The target is checked before any digit is rolled, so a bad target leaves the random
            ' sequence and the stored digits untouched.
            MsgBox("You need to enter a target number value in the Target # box in order to roll.", MsgBoxStyle.Critical, "No Target Number")
            InputTarget.Focus()
            ' On an empty or non-numeric target every other ByRef output is left untouched,
            ' including the stored last digits. The caller has to test the text again to know that
            ' no roll happened.
            Exit Sub
        End If

        'Make rolls, set irregularities and success
        If InputResLeft <> -1 Then
            ' Each digit is taken from the caller when it is not -1 and otherwise drawn as 0–9.
            ' Either way it is written back through the ByRef field, which is what makes Mox
            ' replays possible.
            resultLeft = InputResLeft
        Else
            resultLeft = _rand.Next(0, 10)
        End If
        If InputResRight <> -1 Then
            resultRight = InputResRight
        Else
            resultRight = _rand.Next(0, 10)
        End If

        ' The two digits are combined as tens and units, giving 0–99. For example, digits 4 and 7
        ' make 47.
        result = resultLeft * 10 + resultRight

        ' A critical is any matching pair of digits (00, 11 up to 99), whether the roll succeeds
        ' or fails.
        critical = resultLeft = resultRight
        baseSucc = (result <= baseTN)

        ' A result of 0 succeeds regardless of the target, even a target below 0.
        If result = 0 Then
            baseSucc = True
        End If

        ' A result of 99 fails regardless of the target, even a target of 99 or more. This check
        ' runs after the check for 0, and the two can never both apply.
        If result = 99 Then
            baseSucc = False
        End If

        If (baseSucc) Then
            ' The margin is measured from the target. For example, target 60 with roll 25 gives
            ' MOS 35, which is Excellent. A forced success on 0 with a negative target would give
            ' a negative MOS.
            MOS = (baseTN - result)
            MOF = 0

            excellent = (MOS >= 30)
            severe = False
        Else
            MOS = 0
            ' For example, target 40 with roll 75 gives MOF 35, which is Severe. A forced failure
            ' on 99 with a target of 99 or more gives an MOF of 0 or less.
            MOF = result - baseTN

            excellent = False
            severe = (MOF >= 30)
        End If

    End Sub

    'Sub to take the inputs and format the results for a normal roll
    Private Sub ReportNormal(ByVal result1 As Integer, ByVal baseSucc1 As Boolean, ByVal critical1 As Boolean, ByVal MOS1 As Integer, ByVal excellent1 As Boolean, ByVal MOF1 As Integer, ByVal severe1 As Boolean)
        ' The colour and font are reset before the separator so that styling left at the end of
        ' the box by an earlier report cannot carry into this one. Each SelectionColor or
        ' SelectionFont set before AppendText styles only the text appended after it.
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------" & vbCrLf)

            .AppendText("Char1 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result1.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            ' "An" is written only when the next word will be "Excellent". A critical puts
            ' "CRITICAL" first, so "A" stays correct, as in "A CRITICAL Excellent Success" versus
            ' "An Excellent Success".
            If (Not critical1 And excellent1) Then
                .AppendText("n")
            End If

            ' This larger bold font covers the whole outcome phrase, and the colour set next tints
            ' it green or red until both are reset.
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc1) Then
                .SelectionColor = Color.Green

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent1) Then
                    .AppendText(" Excellent")
                End If
                .AppendText(" Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                ' The exclamation run is appended in the plain font, and the MOS figure is bolded
                ' separately. The final reset after the If returns the box to its normal style
                ' before the closing period.
                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS1.ToString)

            Else
                ' Severe is shown only on this failure path, so in this report a failure can never
                ' be labelled Excellent and a success can never be labelled Severe.
                .SelectionColor = Color.Red

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (severe1) Then
                    .AppendText(" Severe")
                End If

                .AppendText(" Failure")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF1.ToString)
            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            ' ScrollToCaret keeps the newest entry in view as the history grows.
            .ScrollToCaret()
        End With
    End Sub

    'Sub to take the inputs and format the results for a simple roll
    Private Sub ReportSimple(ByVal result1 As Integer, ByVal baseSucc1 As Boolean, ByVal critical1 As Boolean, ByVal MOS1 As Integer, ByVal excellent1 As Boolean, ByVal MOF1 As Integer, ByVal severe1 As Boolean)
        ' This follows the same layout as ReportNormal. The difference is that a failed base roll
        ' is never shown as a failure here.
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------" & vbCrLf)

            .AppendText("Char1 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result1.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            If (Not critical1 And excellent1) Then
                .AppendText("n")
            End If

            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc1) Then
                .SelectionColor = Color.Green

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent1) Then
                    .AppendText(" Excellent")
                End If
                ' Every success in this mode is labelled Strong, still with CRITICAL and Excellent
                ' when they apply.
                .AppendText(" Strong Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS1.ToString)

            Else
                ' A failed base roll is reported as a Weak Success in dark goldenrod rather than
                ' red. The Severe flag is ignored, but the MOF is still printed.
                .SelectionColor = Color.DarkGoldenrod

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                .AppendText(" Weak Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF1.ToString)
            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            .ScrollToCaret()
        End With
    End Sub

    'Sub to take the inputs and format the results for a margin roll
    Private Sub ReportMargin(ByVal result1 As Integer, ByVal baseSucc1 As Boolean, ByVal critical1 As Boolean, ByVal MOS1 As Integer, ByVal excellent1 As Boolean, ByVal MOF1 As Integer, ByVal severe1 As Boolean, ByVal minMOS1 As Integer, ByVal succMOS As Boolean)
        ' This follows the layout of ReportNormal, except that succMOS adds Full or Partial to
        ' successes and the required minimum is printed after the MOS.
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------" & vbCrLf)

            .AppendText("Char1 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result1.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            If (Not critical1 And excellent1) Then
                .AppendText("n")
            End If

            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc1) Then
                .SelectionColor = Color.Green

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent1) Then
                    .AppendText(" Excellent")
                End If

                ' Full means the roll also met the minimum margin. Partial means it passed the
                ' target but fell short of the minimum.
                If (succMOS) Then
                    .AppendText(" Full")
                Else
                    .AppendText(" Partial")
                End If

                .AppendText(" Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS1.ToString)

                .SelectionFont = .Font
                .AppendText(" with a minimum MOS of ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(minMOS1.ToString)

            Else
                ' Failures ignore minMOS1 and succMOS entirely and read like a Normal failure.
                .SelectionColor = Color.Red

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (severe1) Then
                    .AppendText(" Severe")
                End If

                .AppendText(" Failure")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF1.ToString)
            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            .ScrollToCaret()
        End With
    End Sub

    'Sub to take the inputs and format the results for a task roll
    Private Sub ReportTask(ByVal result1 As Integer, ByVal baseSucc1 As Boolean, ByVal critical1 As Boolean, ByVal MOS1 As Integer, ByVal excellent1 As Boolean, ByVal MOF1 As Integer, ByVal severe1 As Boolean, ByVal timeframe As Double, ByVal timeunits As String)
        ' This follows the layout of ReportNormal, with the adjusted timeframe appended after the
        ' margin. On success it is read as the task duration, and on failure as the time before
        ' failure is recognised.
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------" & vbCrLf)

            .AppendText("Char1 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result1.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            If (Not critical1 And excellent1) Then
                .AppendText("n")
            End If

            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc1) Then
                .SelectionColor = Color.Green

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent1) Then
                    .AppendText(" Excellent")
                End If
                .AppendText(" Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS1.ToString)

                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". Task will take ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                ' The Double is formatted with the current culture, so a timeframe parsed with a
                ' point may be shown with a comma as the decimal mark. The unit text already
                ' carries its leading space.
                .AppendText(timeframe.ToString() & timeunits)

            Else
                .SelectionColor = Color.Red

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (severe1) Then
                    .AppendText(" Severe")
                End If

                .AppendText(" Failure")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF1.ToString)

                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". Task will be recognized as failure after ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(timeframe.ToString() & timeunits)

            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            .ScrollToCaret()
        End With
    End Sub

    'Sub to take the inputs and format the results for an opposed roll
    Private Sub ReportOpposed(ByVal result1 As Integer, ByVal baseSucc1 As Boolean, ByVal critical1 As Boolean, ByVal MOS1 As Integer, ByVal excellent1 As Boolean, ByVal MOF1 As Integer, ByVal severe1 As Boolean, _
                              ByVal char1Wins As Boolean, _
                              ByVal result2 As Integer, ByVal baseSucc2 As Boolean, ByVal critical2 As Boolean, ByVal MOS2 As Integer, ByVal excellent2 As Boolean, ByVal MOF2 As Integer, ByVal severe2 As Boolean, _
                              ByVal char2Wins As Boolean)
        ' One separator opens the whole contest. Each character's line then starts with its own
        ' line break, and a final line gives the verdict from the two win flags.
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------")

            'First report for char 1
            .AppendText(vbCrLf & "Char1 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result1.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            If (Not critical1 And excellent1) Then
                .AppendText("n")
            End If

            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc1) Then
                .SelectionColor = Color.Green

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent1) Then
                    .AppendText(" Excellent")
                End If
                .AppendText(" Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS1.ToString)

            Else
                .SelectionColor = Color.Red

                If (critical1) Then
                    .AppendText(" CRITICAL")
                End If

                If (severe1) Then
                    .AppendText(" Severe")
                End If

                .AppendText(" Failure")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF1.ToString)
            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            ' Scrolling after each character keeps the view on the newest text even part-way
            ' through the entry.
            .ScrollToCaret()

            'Second report for char 2
            .AppendText(vbCrLf & "Char2 rolled a ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            .AppendText(result2.ToString)
            .SelectionFont = .Font
            .AppendText(". A")
            If (Not critical2 And excellent2) Then
                .AppendText("n")
            End If

            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            If (baseSucc2) Then
                .SelectionColor = Color.Green

                If (critical2) Then
                    .AppendText(" CRITICAL")
                End If

                If (excellent2) Then
                    .AppendText(" Excellent")
                End If
                .AppendText(" Success")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText("!!! MOS was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOS2.ToString)

            Else
                .SelectionColor = Color.Red

                If (critical2) Then
                    .AppendText(" CRITICAL")
                End If

                If (severe2) Then
                    .AppendText(" Severe")
                End If

                .AppendText(" Failure")
                .SelectionFont = .Font
                .SelectionColor = .ForeColor

                .AppendText(". MOF was ")
                .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
                .AppendText(MOF2.ToString)
            End If
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(".")
            .ScrollToCaret()

            'Report overall win status
            .AppendText(vbCrLf & "Results in: ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 2, FontStyle.Bold)
            ' Only one win flag can be True, because DoRolls sets at most one. Both False covers
            ' both characters failing and ties, and either case prints the no-winner line.
            If (char1Wins) Then
                .AppendText("Char1 wins!!!")
            ElseIf (char2Wins) Then
                .AppendText("Char2 wins!!!")
            Else
                .AppendText("No one wins!!!")
            End If
            .SelectionFont = .Font
            .AppendText(".")
            .ScrollToCaret()
        End With
    End Sub

    ''' <summary>
    ''' Formats the dice expression, the AP, the pre-armor total and the raw armor, followed by the
    ''' final damage in large green type. The parameter named damage receives the pre-armor base
    ''' total from DoRolls, and enddamage receives the value after armor and AP.
    ''' </summary>
    Private Sub ReportDamage(ByVal diceNum As Integer, ByVal diceBonus As Integer, ByVal AP As Integer, ByVal Armor As Integer, ByVal damage As Integer, ByVal enddamage As Integer)
        With rtxtHistory
            .SelectionColor = .ForeColor
            .SelectionFont = .Font
            .AppendText(vbCrLf & vbCrLf & "--------------------------------------------------------------" & vbCrLf)

            .AppendText("Rolling ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            .AppendText(diceNum.ToString)
            .SelectionFont = .Font
            .AppendText("d10")
            ' A negative bonus already prints its own minus sign, so "+" is added only for 0 or
            ' more. For example, the output reads "2d10+3" or "2d10-1".
            If diceBonus >= 0 Then
                .AppendText("+")
            End If
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            .AppendText(diceBonus.ToString)
            .SelectionFont = .Font
            .AppendText(" (AP ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            .AppendText(AP.ToString)
            .SelectionFont = .Font
            .AppendText("). Rolled ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            .AppendText(damage.ToString)
            .SelectionFont = .Font
            .AppendText(" base versus armor ")
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 1, FontStyle.Bold)
            ' The raw Armor value is shown here, not Armor plus AP. The AP appears separately in
            ' the parenthesis above.
            .AppendText(Armor.ToString)
            .SelectionFont = .Font
            .AppendText(" for total of ")
            .SelectionColor = Color.Green
            .SelectionFont = New Font(.Font.FontFamily, .Font.Size + 3, FontStyle.Bold)
            .AppendText(enddamage.ToString)
            .SelectionFont = .Font
            .SelectionColor = .ForeColor
            .AppendText(" damage.")
            .ScrollToCaret()
        End With
    End Sub
#End Region

End Class
