Imports System.Drawing.Imaging

Imports System.Media

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one play-by-play line for a pass, hold or turnover and then updates who has the ball.
    ''' The branch depends on which of attacker and defender hold the single-space blank: both
    ''' blank, only attacker set, only defender set, or both set. Within each branch, zone picks the
    ''' field position and av picks one of five wordings.
    ''' </summary>
    Public Sub PASS0action()
        ' The flag is read here before it is cleared further down, so only its value on entry
        ' decides whether this one call skips the naming step. The empty Then block does nothing
        ' when the flag is True.
        If comingofffreekick = True Then 'Do Not Announce Attacker/Defender

        Else
            ' This runs before the team labels are read and before attacker, defender or assistor1
            ' are tested. Whatever shared state it leaves behind is therefore what the branch
            ' choice below sees.
            nameattackerdefender()
        End If

        ' This is cleared on every call, so only the first play after a free kick skips
        ' nameattackerdefender. The next call names attacker and defender again.
        comingofffreekick = False
        ' The team labels are read before any possession change below. So dfdr still names the
        ' side without the ball when the text is built, and in the out-of-play and turnover
        ' branches that is the side about to receive it.
        Dim atkr, dfdr As String
        ' vpossession True means the visitors hold the ball, so the visitor label becomes atkr and
        ' the home label becomes dfdr. Only element 0 of each array is used as a team label
        ' anywhere in this method.
        If vpossession = True Then
            atkr = vraw(0)
            dfdr = hraw(0)
        Else
            ' This mirrors the case above. With the home side in possession, hraw(0) names the
            ' attacking side and vraw(0) names the side without the ball.
            atkr = hraw(0)
            dfdr = vraw(0)
        End If
        ' With Random.Next semantics the upper bound 6 is exclusive, giving 1 to 5, one per Case
        ' in every Select below. Widening the range without adding Cases would leave pbp showing
        ' its previous text for the new values.
        Dim av As Integer = Dice.Next(1, 6)
        ' Each branch that keeps play going leaves the new ball holder in assistor1. A non-empty
        ' value here therefore makes that player the passer for this call, in place of whatever
        ' assistor held.
        If assistor1 <> "" Then
            ' For example, after a completed pass the receiver arrives here in assistor1, so every
            ' wording below names him as the one acting. When assistor1 is empty, assistor keeps
            ' whatever value it already had before this call.
            assistor = assistor1
        End If
        ' Blank means a single space, not an empty string. An empty attacker or defender compares
        ' unequal to " " and is treated as a named player. With both blank there is no receiver
        ' and no interceptor, so the pass goes over the touch line.
        If defender = " " And attacker = " " Then
            ' No zone test is made in this branch, so the same five wordings serve every field
            ' position and only av chooses among them. And and Or in the tests evaluate both
            ' sides, which has no effect beyond the result because each operand is a plain
            ' comparison.
            Select Case av

                ' Every wording in this Select ends with dfdr and " ball.", naming the side that
                ' takes the throw-in. With vpossession True, dfdr is hraw(0) and balltohom runs
                ' below, so the text and the new possession agree.
                Case 1
                    pbp.Text = assistor & " sends a cross pass to nobody in particular.  It's over the touch line. " & dfdr & " ball."

                Case 2
                    pbp.Text = assistor & " sends a curling pass away from everyone and over the touch line. " & dfdr & " ball."

                Case 3
                    pbp.Text = assistor & " fires a bad lateral pass over everyone and across the touch line. " & dfdr & " ball."

                Case 4
                    pbp.Text = assistor & " sends a bad pass over the touch line and out of play. " & dfdr & " ball."
                ' Cases 4 and 5 differ only in the words "to nobody". Both still end by naming
                ' dfdr as the side that receives the ball.
                Case 5
                    pbp.Text = assistor & " sends a bad pass to nobody over the touch line and out of play. " & dfdr & " ball."
            End Select
            ' Refresh repaints pbp at once instead of waiting for the message loop, so the line is
            ' visible while the rest of this handler runs.
            soundshortwhistle()
            ' Refresh comes after the whole Select, so only the one wording chosen by av is ever
            ' painted, never an intermediate value.
            pbp.Refresh()
            ' Clearing both assistor and assistor1 means the override at the top of the next call
            ' does not fire. No passer carries over from before the stoppage.
            starter = ""
            ' assistor is cleared only after the text has been built, because every wording above
            ' begins with assistor. Clearing it earlier would leave the line starting with an
            ' empty name.
            assistor = "" : assistor1 = ""
            ' Possession flips only after the text is set. This is why dfdr, computed from the old
            ' possession, already names the team that gets the throw-in.
            If vpossession = True Then balltohom() Else balltovis()
            ' The shooting controls for both sides are hidden during the stoppage.
            shootv.Visible = False : shooth.Visible = False
            ' throwin is set only after possession has moved. It therefore goes with the side that
            ' dfdr named in the text, not with the passer's side.
            throwin = True
            ' Only this out-of-play branch calls enablesubs and sets throwin. The other three
            ' branches keep play running and set FACrollaction instead.
            enablesubs()
            ' clockrun ends True on every path through this method, this stoppage included, so the
            ' method never leaves the clock stopped.
            clockrun = True
        ElseIf defender = " " And attacker <> " " Then
            ' Passer and receiver are the same player, so there is no pass. The text describes
            ' holding or dribbling.
            If assistor = attacker Then
                ' Zones are shared between the teams, with low numbers in the visitors' end and
                ' high numbers in the home end. Each test therefore pairs visitor zone z with home
                ' zone 9 - z. For example, visitor zone 2 and home zone 7 are both deep in the
                ' possessing side's own end, and visitor zone 7 and home zone 2 are both deep in
                ' scoring range.
                If ((vpossession = True And zone = 2) Or (vpossession = False And zone = 7)) Then
                    ' Cases 1 and 3 put atkr, the possessing side's own label, into the text. For
                    ' a visitor hold in zone 2 with av = 3, the line reads assistor, "dribbles the
                    ' ball laterally alone, deep in the", vraw(0), then "end...".
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " holds the ball to think, all alone deep in the " & atkr & " end..."
                        Case 2
                            pbp.Text = assistor & " moves the ball laterally with plenty of room to move in the defensive end..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball laterally alone, deep in the " & atkr & " end..."
                        Case 4
                            pbp.Text = assistor & " holds the ball all alone in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " backs up a step to survey the field, no defender to be found..."
                    End Select

                ElseIf ((vpossession = True And zone = 3) Or (vpossession = False And zone = 6)) Then
                    ' This is visitor zone 3 or home zone 6, one step up from the deepest pair
                    ' tested in this branch. None of these five wordings names either team, only
                    ' the holder.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " waits patiently, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " slows things down with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " looks for help with time and space..."
                        Case 4
                            pbp.Text = assistor & " waits for things to develop downfield, plenty of time in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " has no pressure, and moves accordingly..."
                    End Select

                ElseIf ((vpossession = True And zone = 4) Or (vpossession = False And zone = 5)) Then
                    ' Visitor zone 4 and home zone 5 still lie on the possessing side's half. The
                    ' turnover wording for the same pair ("on the atkr side of midfield") places
                    ' it the same way.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " holds the ball nmarked near midfield..."
                        Case 2
                            pbp.Text = assistor & " dribbles towards the touch line with space near midfield..."
                        Case 3
                            pbp.Text = assistor & " races towards the touch line, alone near midfield..."
                        Case 4
                            pbp.Text = assistor & " waits patiently near midfield, no defender in the area..."
                        Case 5
                            pbp.Text = assistor & " has space to plan the attack, holding alone near midfield..."
                    End Select

                ElseIf ((vpossession = True And zone = 5) Or (vpossession = False And zone = 4)) Then
                    ' Visitor zone 5 and home zone 4 are the first zones past midfield. Cases 1
                    ' and 3 therefore name dfdr, because the end being entered belongs to the side
                    ' without the ball.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " looks for help in the " & dfdr & " end, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " holds on the attacking side with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " isn't forcing the attack with space just on the " & dfdr & " side of midfield..."
                        Case 4
                            pbp.Text = assistor & " retreats back near midfield--no defender to force the issue..."
                        Case 5
                            pbp.Text = assistor & " waits for the attack to develop... Plenty of time across midfield..."
                    End Select

                ElseIf ((vpossession = True And zone = 6) Or (vpossession = False And zone = 3)) Then
                    ' The 6/3 pair is worded as the edge of striking range and the 7/2 pair below
                    ' as well inside it. The wordings move toward goal as zone rises for visitors
                    ' or falls for home.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " moves left to gain space, looking for an angle from far out..."
                        Case 2
                            pbp.Text = assistor & " holds all alone while the team floods deeper into scoring range..."
                        Case 3
                            pbp.Text = assistor & " looks for an angle and holds at the edge of striking range, all alone..."
                        Case 4
                            pbp.Text = assistor & " is still patiently waiting at the edge of the scoring zone, defense retreating..."
                        Case 5
                            pbp.Text = assistor & " moves right to gain space, just in striking range..."
                    End Select

                ElseIf ((vpossession = True And zone = 7) Or (vpossession = False And zone = 2)) Then
                    ' This is the last pair tested in this branch. A zone of 1 or 8, or any value
                    ' outside 2 through 7, matches no test here, so no new text is assigned and
                    ' the Refresh below repaints what pbp already showed.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " cuts dead right in the attacking zone to gain space..."
                        Case 2
                            pbp.Text = assistor & " cuts hard right in a scoring area--now with space..."
                        Case 3
                            pbp.Text = assistor & " backs off into space, well within range with room to line up a shot..."
                        Case 4
                            pbp.Text = assistor & " works laterally, fooling the defense--watch out!..."
                        Case 5
                            pbp.Text = assistor & " races over to a better shooting angle, now with a hole..."
                    End Select

                End If

            Else
                ' A different attacker means a completed pass. The ball stays with the same side,
                ' and attacker becomes the holder.
                If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then
                    ' The pairs are tested in the same order as in the hold branch above. They are
                    ' disjoint, so at most one Select runs for a given zone and possession.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes laterally to " & attacker & ", unchallenged deep in the defensive end..."
                        Case 2
                            pbp.Text = assistor & " passes sideways to " & attacker & ", who has room to move in the " & atkr & " end..."
                        Case 3
                            pbp.Text = assistor & " sends a short lateral pass to " & attacker & ", who is unguarded at the moment..."
                        Case 4
                            pbp.Text = assistor & " passes backwards to " & attacker & ", unmarked deep in the " & atkr & " end..."
                        Case 5
                            pbp.Text = assistor & " passes it back to " & attacker & ", who has plenty of room to move..."
                    End Select

                ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                    ' Case 4 is the only wording in this pair that names a team, and it uses atkr
                    ' for the possessing side's own end.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " quickly passes it back to " & attacker & ", who is unmarked in the defensive end..."
                        Case 2
                            pbp.Text = assistor & " zips a clean cross pass over to " & attacker & ", who has room to move..."
                        Case 3
                            pbp.Text = assistor & " fires a short pass to the far side for " & attacker & ", who has room to plan a breakout..."
                        Case 4
                            pbp.Text = assistor & " passes a short ball near side to " & attacker & ", working unchallenged in the " & atkr & " end..."
                        Case 5
                            pbp.Text = assistor & " passes it back to " & attacker & ", who has room to move..."
                    End Select

                ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' No wording in this midfield pair names a team. Only assistor and attacker
                    ' appear, so the line reads the same whichever side has the ball.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " sends it back to " & attacker & ", who is clearly unmarked..."
                        Case 2
                            pbp.Text = assistor & " moves it laterally to " & attacker & " with room..."
                        Case 3
                            pbp.Text = assistor & " passes it back over to " & attacker & ", who has no defender on him..."
                        Case 4
                            pbp.Text = assistor & " works it back to " & attacker & ", unchallenged..."
                        Case 5
                            pbp.Text = assistor & " looks laterally and finds " & attacker & " with room to move..."
                    End Select

                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' The ball is already past midfield here. These wordings describe passes back
                    ' toward midfield or across the field, and never a pass forward into the box.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes it back to midfield for " & attacker & ", who is unmarked..."
                        Case 2
                            pbp.Text = assistor & " looks and retreats, sending a short pass over to " & attacker & "... room to move..."
                        Case 3
                            pbp.Text = assistor & " holds, then passes over to " & attacker & " around midfield with room to operate..."
                        Case 4
                            pbp.Text = assistor & " passes the width of the field to " & attacker & ", who is unchallenged..."
                        Case 5
                            pbp.Text = assistor & " dumps it towards the bench for " & attacker & ", unmarked..."
                    End Select

                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Each wording here adds that attacker is still in striking range, matching
                    ' how the hold branch describes the same pair.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes it laterally to " & attacker & ", unmarked and still in striking range..."
                        Case 2
                            pbp.Text = assistor & " bends a short lateral pass to " & attacker & ", who has space, still on the attack..."
                        Case 3
                            pbp.Text = assistor & " sends one over to " & attacker & ", who still has room to strike..."
                        Case 4
                            pbp.Text = assistor & " connects laterally with " & attacker & ", unchallenged, still in scoring range..."
                        Case 5
                            pbp.Text = assistor & " fires a short pass back to " & attacker & "... working alone on the attack..."
                    End Select

                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' For visitors in zone 7 or home in zone 2 with av = 4, the line reads
                    ' assistor, "passes back to a wide open", attacker, then the pass-or-shoot
                    ' remark. Possession does not change afterwards.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " moves it towards the middle for " & attacker & ", unmarked still deep in striking range..."
                        Case 2
                            pbp.Text = assistor & " looks and passes laterally to " & attacker & ", alone deep in the scoring area..."
                        Case 3
                            pbp.Text = assistor & " holds, then passes back to " & attacker & ", who has room to pass or shoot..."
                        Case 4
                            pbp.Text = assistor & " passes back to a wide open " & attacker & ", he can pass or shoot it..."
                        Case 5
                            pbp.Text = assistor & " sends a good lateral ball to " & attacker & ", unmarked and within shooting range..."
                    End Select

                End If

            End If
            ' The unmarked branch leaves starter as it was. The other three branches clear it.
            pbp.Refresh()
            ' Neither balltohom nor balltovis is called in this branch. The same side keeps the
            ' ball, and only the holder's name moves on to the next call.
            FACrollaction = True : clockrun = True
            ' The receiver, or the same player after a hold, becomes the passer of the next call
            ' through the assistor1 override at the top.
            assistor1 = attacker

        ElseIf defender <> " " And attacker = " " Then
            ' Here "deep" is from the passer's view: visitor zone 2 or home zone 7 is the passer's
            ' own end, which puts the interceptor close to goal.
            If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then
                ' The interception happens in the passer's own end, so Case 1 names atkr, the side
                ' losing the ball, as the owner of that end. Case 2 says the same spot is within
                ' striking range for the interceptor.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " makes a TERRIBLE pass!  Intercepted by " & defender & ", deep in the " & atkr & " end..."
                    Case 2
                        pbp.Text = assistor & " makes a BAD pass!  Collected by " & defender & ", well within striking range..."
                    Case 3
                        pbp.Text = assistor & " sends a poor pass to empty space! Taken by " & defender & ", who starts the counterattack!..."
                    Case 4
                        pbp.Text = "Oh! " & assistor & " has a soft pass intercepted by " & defender & ", who is in deep!..."
                    Case 5
                        pbp.Text = assistor & " turns it over deep in the defensive end! " & defender & "!..."
                End Select

            ElseIf (vpossession = True And zone = 1) Or (vpossession = False And zone = 8) Then
                ' Visitor zone 1 and home zone 8 are the passer's deepest zone, and they follow
                ' the same mirroring as the other pairs. Every wording here puts defender at or
                ' just outside the box, most of them with him running in alone.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " makes a HORRIBLE pass in the " & atkr & " end! " & defender & " has it at the edge of the box..."
                    Case 2
                        pbp.Text = "OH NO! " & assistor & " turns the ball over to " & defender & " just outside the box!..."
                    Case 3
                        ' Case 3 concatenates defender twice, once as the player the pass goes to
                        ' and once as the player racing in.
                        pbp.Text = assistor & " passes it RIGHT to " & defender & "! Oh No! " & defender & " races in alone!..."
                    Case 4
                        pbp.Text = "OH NO! " & assistor & " passed it right to the defending " & defender & ", who's in alone!..."
                    Case 5
                        pbp.Text = assistor & " turns it over right outside the box! A TERRIBLE MISTAKE! " & defender & " races in alone!..."
                End Select

            ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                ' For visitor zone 3 or home zone 6, the interceptor is described as at the edge
                ' of striking range, one pair less deep than the 2/7 and 1/8 pairs above.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " makes a bad pass in the defensive end! " & defender & " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor & " turns the ball over to " & defender & "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor & " chunks a poor pass, and " & defender & " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " & assistor & " passed it right to the defending " & defender & ", who might be in range..."
                    Case 5
                        pbp.Text = assistor & " turns it over in the defensive end! " & defender & " has it, and may be in range..."
                End Select

            ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                ' Case 2 names atkr as the side of midfield where the ball is lost. With the home
                ' side passing in zone 5, the text reads "on the", hraw(0), then "side of
                ' midfield...".
                Select Case av
                    Case 1
                        pbp.Text = assistor & " sends an errant pass to no one... Collected by " & defender & " in the attacking zone..."
                    Case 2
                        pbp.Text = assistor & " makes a bad pass, taken by " & defender & " on the " & atkr & " side of midfield..."
                    Case 3
                        pbp.Text = assistor & " floats a weak pass near midfield, chested down by " & defender & ", who looks the other way..."
                    Case 4
                        pbp.Text = assistor & " misses his man on the pass... " & defender & " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor & " chunks the pass, taken over by " & defender & " at midfield..."
                End Select

            ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                ' Past midfield the ball is lost in the other side's half. Case 3 therefore names
                ' dfdr, the intercepting side, for that half of the field.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " lost the handle on the pass, " & defender & " retrieves it short of midfield..."
                    Case 2
                        pbp.Text = assistor & " passes it to an empty space on the field... " & defender & " takes it away..."
                    Case 3
                        pbp.Text = assistor & " turns the ball over to " & defender & " on the " & dfdr & " side of midfield..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & ", on the defensive side of midfield..."
                    Case 5
                        pbp.Text = assistor & " passes to... well, nobody. " & defender & " picks it up..."
                End Select

            ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                ' In the 6/3 pair the passer was near scoring range. These wordings have the
                ' defence collecting the ball, not launching an immediate chance on goal.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " turns the ball over to " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " passes to an empty spot on the field... " & defender & " collects for the defense..."
                    Case 3
                        pbp.Text = assistor & " sends an errant pass near the sideline... " & defender & " collects for the defense..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & " on a bad pass..."
                    Case 5
                        pbp.Text = assistor & " makes a bad pass... " & defender & " takes possession..."
                End Select

            ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                ' Case 5 says "in the defensive end" from the interceptor's view. Visitor zone 7
                ' or home zone 2 lies deep in the end that the defender's side protects.
                Select Case av
                    Case 1
                        pbp.Text = assistor & " turns it over to " & defender & "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor & " passes it wildly, where it's taken away by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " holds, then fires a pass... picked off by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor & " passes it to... nobody... " & defender & " gets to the ball first in the defensive end..."
                End Select

            End If
            ' Possession flips after the text is written. Unlike the out-of-play branch, no
            ' whistle sounds, no throw-in is flagged and substitutions are not enabled.
            If vpossession = True Then balltohom() Else balltovis()
            ' The interceptor becomes the next call's passer through assistor1, so the following
            ' play is narrated from the new possessing side.
            clockrun = True : FACrollaction = True : assistor1 = defender : starter = ""
        Else
            ' Same player on both ends means a dribble or hold against the defender rather than a
            ' pass.
            If assistor = attacker Then
                ' Here assistor equals attacker, so naming assistor names the holder. defender
                ' appears in every Case because he is set in this branch, and Case 3 also names
                ' atkr for the holder's own end.
                If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " makes no headway up with the ball, " & defender & " applying pressure deep..."
                        Case 2
                            pbp.Text = assistor & " works the ball towards the sideline, challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball back, deep in the " & atkr & " end... pressured by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " moves the ball left, pressured by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " moves the ball right, " & defender & " in tow..."

                    End Select

                ElseIf (vpossession = True And zone = 1) Or (vpossession = False And zone = 8) Then
                    ' This branch and the turnover branch also cover visitor zone 1 and home zone
                    ' 8, the possessing side's deepest zone.
                    Select Case av
                        ' Cases 3 and 5 name atkr for the end the holder is trapped in, which is
                        ' his own side's end, the deepest zone of the field for the possessing
                        ' side.
                        Case 1
                            pbp.Text = assistor & " may be in trouble! " & defender & " applying tenacious defense in deep..."
                        Case 2
                            pbp.Text = assistor & " works the ball towards the far corner, challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball back to the near corner, DEEP in the " & atkr & " end, pressured by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " looks for help, trapped deep in the defensive end, pressured by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " needs help, trapped deep in the " & atkr & " end, worked on intensely by " & defender & "..."

                    End Select

                ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                    ' For visitor zone 3 or home zone 6, none of these wordings names a team. Each
                    ' pits the holder against defender by name only.
                    Select Case av

                        Case 1
                            pbp.Text = assistor & " cuts towards the middle, impeded by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " backs up with the ball, guarded well by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " works towards the far side against " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " dribbles near side, worked on by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " holds the ball against " & defender & "..."

                    End Select

                ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' This is the midfield one-on-one. As in every hold wording, attacker itself
                    ' is never concatenated, only assistor, who is the same player here.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " works one-on-one against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves back, fighting off " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " makes a move, then retreats... Great defense from " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " fakes the pass and dribbles laterally against " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " moves to the side, challenged by " & defender & "..."
                    End Select

                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' These are the first zones past midfield. The wordings have the holder
                    ' cutting or waiting while defender slows the attack, with no team label and
                    ' no change of possession.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " takes it back to midfield, challenged by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " rushes hard right, defended expertly by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " cuts left with no room, marked tightly by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " cuts back to midfield... Excellent defense from " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " holds and waits... " & defender & " slowing the rush..."
                    End Select

                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' The wordings here describe a long shot, the same edge-of-range reading given
                    ' for the 6/3 pair in the other branches.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " battles " & defender & " at the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " fights for the scoring angle against " & defender & "... it would be a long shot..."
                        Case 3
                            pbp.Text = assistor & " cuts left against " & defender & "... looking for room for a long shot..."
                        Case 4
                            pbp.Text = assistor & " takes it right, still on the edge of scoring range, defended by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " heads towards the middle against " & defender & "... still at the edge of striking range..."
                    End Select

                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Possession does not change after a hold. assistor1 is then set to attacker,
                    ' who equals assistor, so the same player acts again on the next call unless
                    ' other code changes the shared fields first.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " cuts hard right, looking for a shooting angle against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " races to the left, fighting off " & defender & ", looking for a shot or pass..."
                        Case 3
                            pbp.Text = assistor & " is challenged by " & defender & ", still looking for that perfect spot..."
                        Case 4
                            pbp.Text = assistor & " cuts back against " & defender & ", still looking for the best angle..."
                        Case 5
                            pbp.Text = assistor & " takes " & defender & " one-on-one, and gets pushed back... still well within range..."
                    End Select

                End If

            Else
                ' A different attacker means the pass completes despite the defender. The ball
                ' stays with the same side.
                If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then
                    ' For visitors in zone 2 with av = 2, the line names attacker "in the",
                    ' vraw(0), "end", which is the passing side's own end.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes laterally to " & attacker & ", who is challenged by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " smartly passes back away from " & defender & ", finding " & attacker & " in the " & atkr & " end..."
                        Case 3
                            pbp.Text = assistor & " sends a short pass back to " & attacker & ", who fights off " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " connects laterally with " & attacker & ", marked immediately by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " passes it back to " & attacker & ", who collects the ball against " & defender & "..."
                    End Select

                ElseIf (vpossession = True And zone = 1) Or (vpossession = False And zone = 8) Then
                    ' Zone 1/8 is tested second in this chain, but the order has no effect because
                    ' each pair tests different zone values.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " quickly passes it over to " & attacker & ", guarded by " & defender & " in DEEP..."
                        Case 2
                            pbp.Text = assistor & " moves a short pass towards the corner for " & attacker & ", worked on by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " fires a short pass over to " & attacker & ", nearly taken by " & defender & "! Goodness!..."
                        Case 4
                            pbp.Text = assistor & " passes a short ball back to " & attacker & ", aggressively challenged by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " passes it back to " & attacker & ", " & defender & " trying to disrupt things..."
                    End Select

                ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                    ' In visitor zone 3 or home zone 6, each completed pass is described under
                    ' pressure from defender, with no team named.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " quickly looks to " & attacker & " on the near side, guarded tightly by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves a short lateral pass to " & attacker & ", worked on by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " fires a short lateral pass over to " & attacker & ", nearly taken by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " passes it backwards to " & attacker & "--met immediately by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " holds and passes it back to " & attacker & ", working against " & defender & "..."
                    End Select

                ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' In this midfield pair the pass is backwards or to the side. Case 3 has
                    ' defender chasing toward the sideline.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes it laterally to " & attacker & ", pushed by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves it back to " & attacker & ", nearly intercepted by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " holds and dumps to the sideline for " & attacker & ", " & defender & " giving chase..."
                        Case 4
                            pbp.Text = assistor & " sends it back for " & attacker & ", " & defender & " working in tight..."
                        Case 5
                            pbp.Text = assistor & " looks upfield, but passes to " & attacker & ", guarded loosely by " & defender & "..."
                    End Select

                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Just past midfield, the wordings move the ball back toward midfield or
                    ' across the field while defender slows the attack.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes it back toward midfield for " & attacker & ", challenge coming from " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " sends it right side for " & attacker & "... " & defender & " slowing the attack..."
                        Case 3
                            pbp.Text = assistor & " looks off " & defender & ", then passes laterally to " & attacker & "..."
                        Case 4
                            pbp.Text = assistor & " holds then passes back to " & attacker & "... " & defender & " defending..."
                        Case 5
                            pbp.Text = assistor & " dumps it left side for " & attacker & ", who gets pushed back near midfield by " & defender & "..."
                    End Select

                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Case 3 calls the pass bad yet still completes it, because in this branch
                    ' every different attacker keeps the ball for the passing side whatever the
                    ' wording says.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & " passes it far side to " & attacker & ", still marked by " & defender & " at the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " looks off " & defender & ", and passes back to " & attacker & ", who can still cut one loose..."
                        Case 3
                            pbp.Text = assistor & " makes a bad pass around " & defender & ", but " & attacker & " recovers, still in striking range..."
                        Case 4
                            pbp.Text = assistor & " has the angle cut off by " & defender & ", so the pass is to " & attacker & " at the edge of shooting range..."
                        Case 5
                            pbp.Text = assistor & " fires a short pass laterally around " & defender & " to " & attacker & "... it's a long shot from here..."
                    End Select

                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor zone 7 or home zone 2 is the scoring area. Each wording keeps
                    ' attacker in range while defender presses.
                    Select Case av
                        Case 1
                            pbp.Text = assistor & ", troubled by " & defender & ", passes back to " & attacker & ", still deep in striking range..."
                        Case 2
                            pbp.Text = assistor & " looks around " & defender & " and passes back to " & attacker & " in scoring range..."
                        Case 3
                            pbp.Text = assistor & " holds while " & defender & " presses, then passes laterally to " & attacker & "..."
                        Case 4
                            pbp.Text = assistor & " passes laterally to " & attacker & "... " & defender & " trying to cut off the potential shot..."
                        Case 5
                            ' Case 5 names assistor twice, before and after the defender, so a
                            ' long name appears twice in this line.
                            pbp.Text = assistor & " looks to the box, but " & defender & " is in the way... " & assistor & " holds, and passes back to " & attacker & "..."
                    End Select

                End If
            End If
            ' Starter is cleared here as in the out-of-play and turnover branches. The clock keeps
            ' running, as in every branch.
            pbp.Refresh() : FACrollaction = True : clockrun = True : starter = ""
            ' The receiver, or the same player after a hold, carries over as the next call's
            ' passer through assistor1.
            assistor1 = attacker
        End If
    End Sub

End Class
