Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the card named in vcarded1 (visitor) or hcarded1 (home) to the matching starter row.
    ''' A first yellow marks "Y". A second yellow marks "YR", adds one to the red count, lowers
    ''' defence by one, writes to both logs and strikes the name through. A name that matches no row
    ''' changes nothing except the final button state and log repaint.
    ''' </summary>
    Public Sub cardtime()

            ' Cards split three ways: only a visitor name is set, only a home name is set, or
            ' anything else. The last case covers both names set and both names empty. It handles
            ' the visitor side first and then the home side.
            If vcarded1 <> "" And hcarded1 = "" Then
                ' Cells are indexed (column, row), and column 1 holds the name. Rows 1 to 10 are
                ' compared in order and the first equal name wins. If two rows hold the same name,
                ' only the upper one ever gets the card.
                If vcarded1 = Visitorstarters(1, 1).Value Then
                    ' Column 3 holds the card state, and only an exact "Y" leads to a send-off,
                    ' where it becomes "YR". Any other value takes the Else path and is set to
                    ' "Y".
                    If Visitorstarters(3, 1).Value = "Y" Then

                        ' The state is written and the grid repainted before the counters and logs
                        ' change, so the red card shows at once. The grid is repainted again at
                        ' the end of the block.
                        Visitorstarters(3, 1).Value = "YR"
                        ' Refresh paints the grid straight away instead of waiting for the message
                        ' loop, which does not run again until this method returns. Without it the
                        ' "YR" would appear only after every counter and log below had already
                        ' changed, since all of these steps run in one pass.
                        Visitorstarters.Refresh()

                        ' Disabled while the send-off is shown; the last statement of the method
                        ' enables it again.
                        NEXTBUTTON.Enabled = False
                        ' The opening "Just like" is tested in the both-names branch further down.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        ' vreds counts visitor send-offs and vredsb shows the count; this method
                        ' only ever adds to it.
                        vreds = vreds + 1
                        ' The label text is rebuilt from the counter each time rather than edited,
                        ' so the two stay equal after every send-off. For example, a vreds of 1
                        ' becomes 2 on this send-off and the label then reads "2". A first yellow
                        ' leaves both as they were.
                        vredsb.Text = vreds.ToString
                        ' Painted now because the method keeps running. Without this call the new
                        ' count would show only after the method returns, together with everything
                        ' else.
                        vredsb.Refresh()

                        ' Each send-off lowers vdefense by one, floored at zero. For example, 2
                        ' becomes 1, and 0 stays 0 instead of going to -1.
                        vdefense = vdefense - 1
                        ' The test runs after the subtraction, so it also catches a value that was
                        ' already negative when the method began. For example, -3 becomes -4 here
                        ' and is then set to 0, which raises it rather than lowering it.
                        If vdefense < 0 Then
                            ' Only a result below zero is replaced. A result of zero or more, such
                            ' as 3 - 1 = 2, is kept as it is, so the floor changes nothing until
                            ' vdefense has reached 0.
                            vdefense = 0
                        End If
                        ' Each entry starts with a newline instead of ending with one, so an empty
                        ' box begins with a blank line. The tab-separated fields are: the time, a
                        ' fixed five-space field, vraw(3) in parentheses, the code "(YRC)" for a
                        ' second yellow or "(YC)" for a first, and the player name.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        ' pbp already holds the send-off message set above. Painting it here shows
                        ' the message before Matchsummary changes. scoringsummary, appended just
                        ' before, is not painted until the last line of the method, so the two
                        ' logs reach the screen at different moments.
                        pbp.Refresh()
                        ' Only send-offs reach Matchsummary. A first yellow leaves pbp.Text alone
                        ' and is written to scoringsummary only. pbp.Text is appended as it
                        ' stands, so it must be set before this line.
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        ' Painted right after the append, so the new Matchsummary line shows
                        ' during the rest of this block instead of only when the method returns.
                        Matchsummary.Refresh()

                        ' strinkeover
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        ' The "-" prefix set just above changes the name cell. A later card
                        ' carrying the plain name no longer equals this row, so a sent-off player
                        ' is not found again. The FontFamily constructor throws ArgumentException
                        ' if that family is not installed. The font applies to this cell's style
                        ' only.
                        Visitorstarters(1, 1).Style.Font = New Font(
           New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                    Else

                        ' Any state other than an exact "Y" lands here, including an empty cell. A
                        ' "YR" state is reached only when the card name equals the cell text with
                        ' its "-" prefix, and that state would then read "Y" again.
                        Visitorstarters(3, 1).Value = "Y"
                        ' On a first yellow the state becomes "Y" and scoringsummary gets a "(YC)"
                        ' entry. pbp, vreds and vdefense are unchanged.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    ' Repaints the grid whether or not a send-off happened.
                    Visitorstarters.Refresh()

                ElseIf vcarded1 = Visitorstarters(1, 2).Value Then
                    ' Same steps as the row above, for row 2. The ten visitor blocks and ten home
                    ' blocks in each branch repeat the same steps, so a change to one must be made
                    ' to all of them.
                    If Visitorstarters(3, 2).Value = "Y" Then

                        ' Each cell reference in this block carries the row number 2 in both the
                        ' state column and the name column. Copying the block for another row
                        ' means changing every (column, row) pair in it, including the one inside
                        ' the strikeout line.
                        Visitorstarters(3, 2).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' vcarded1 equals row 2's name cell here, because the ElseIf above just
                        ' matched it. The message therefore shows exactly the name the grid holds,
                        ' before the "-" prefix is added.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        ' Each visitor second yellow adds exactly one, whichever row matched. A
                        ' first yellow never touches vreds, and neither does a card that matches
                        ' no row.
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        ' With vdefense at 1, this send-off leaves 0. A later send-off in another
                        ' row subtracts again, and the floor below keeps it at 0.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' As a worked entry, take time.Text "12", vraw(3) "Q" and vcarded1 "Player
                        ' A". The text added is a line break, "12", a tab, five spaces, a tab, "
                        ' (Q) ", a tab, "(YRC)", a tab and "Player A". The line break comes first,
                        ' so the entries added here never leave an empty line at the end of the
                        ' box.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        ' Matchsummary lines have three parts: the time, a tab followed by one
                        ' space, and the pbp message. With time.Text "12" and vcarded1 "Player A"
                        ' the new line reads "12", tab, " Just like that, Player A is sent off!
                        ' Goodness...". Both logs read time.Text during the same call, so they
                        ' carry the same time.
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        ' The new font has size 8.25 and strikeout as its only style, so it
                        ' replaces the cell's previous font instead of adding a line to it. A name
                        ' drawn in bold before, for example, is drawn regular with a line through
                        ' it from now on.
                        Visitorstarters(1, 2).Style.Font = New Font(
             New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' On a first yellow the name cell keeps its plain text and font. A later
                        ' card with the same name therefore matches row 2 again and finds the "Y"
                        ' written here, which is what turns that second card into a send-off.
                        Visitorstarters(3, 2).Value = "Y"
                        ' A first-yellow entry differs from a send-off entry only in its code:
                        ' with the same inputs as above it ends with "(YC)", a tab and "Player A".
                        ' It is the only record of a first yellow anywhere outside the grid.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    ' One repaint per matched row covers either outcome. In the send-off case it
                    ' is the grid's second repaint in this block, and the first one that shows the
                    ' struck-through name.
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 3).Value Then
                    ' The comparison is with the whole string, so a state such as "Y " with a
                    ' trailing space is not a first yellow. It takes the Else path and is
                    ' overwritten with a plain "Y", and the next card on the row then sends the
                    ' player off.
                    If Visitorstarters(3, 3).Value = "Y" Then

                        ' Once row 3 reads "YR", its plain name no longer leads back here, because
                        ' the name cell gets the "-" prefix at the end of this block.
                        Visitorstarters(3, 3).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' pbp.Text is replaced, not added to, so whatever pbp showed before this
                        ' card leaves the screen. Matchsummary keeps a copy of the new message,
                        ' but not of the old one.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' The logged name comes from vcarded1, which never carries the "-" prefix.
                        ' The prefix is written to the cell only after both logs, so each entry
                        ' shows the plain name.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        ' After this line row 3's name reads "-" plus the old name. For example,
                        ' "Player A" becomes "-Player A", drawn with a line through it once the
                        ' grid is repainted below.
                        Visitorstarters(1, 3).Style.Font = New Font(
        New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' A first yellow changes no label, counter or button. Its only visible
                        ' effects are this state cell and the scoringsummary line, which is
                        ' painted at the end of the method.
                        Visitorstarters(3, 3).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 4).Value Then
                    ' Rows are tested top-down and the chain stops at the first match, so reaching
                    ' row 4 means the name cells of rows 1 to 3 hold other text.
                    If Visitorstarters(3, 4).Value = "Y" Then
                        Visitorstarters(3, 4).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' Row 4's message is identical to every other visitor row's in this
                        ' branch; only vcarded1 changes the text. The log therefore cannot tell
                        ' which row the player stood in.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        ' vdefense falls by the same single step whichever row is sent off; the
                        ' row number has no effect on the amount.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        ' The font is set right after the "-" prefix, and the grid repaint after
                        ' the If shows both changes together.
                        Visitorstarters(1, 4).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' vraw(3) is only read in this method, never written. The bracketed value
                        ' is therefore whatever it held when the card arrived, the same for a
                        ' first yellow as for a send-off.
                        Visitorstarters(3, 4).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    ' The grid is repainted here, but scoringsummary, also changed on both paths,
                    ' waits for the final statement of the method.
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 5).Value Then
                    ' Only the state of the matched row is read. The states of other rows, such as
                    ' a "Y" already in row 6, play no part in deciding what happens to row 5.
                    If Visitorstarters(3, 5).Value = "Y" Then
                        Visitorstarters(3, 5).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' The message ends with "Goodness...", but only its opening "Just like" is
                        ' tested elsewhere. The ending can change without affecting that check.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' This is the visitor send-off's only line in scoringsummary. The
                        ' Matchsummary line written two statements later carries the pbp wording
                        ' instead of the "(YRC)" code.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover

                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        ' The strikeout and the "YR" state are set in the same block, so each name
                        ' this method strikes through sits beside a "YR" state cell in its row.
                        Visitorstarters(1, 5).Style.Font = New Font(
                     New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' If the state cell had held "Y", the If branch would have run instead.
                        ' This line therefore writes "Y" only over a value that was something
                        ' else.
                        Visitorstarters(3, 5).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 6).Value Then
                    ' Take a player in row 6 whose state cell starts empty. The first card sets
                    ' "Y" and adds a "(YC)" line. The second finds "Y", sets "YR", adds one to
                    ' vreds, takes one from vdefense, writes both logs and strikes the name. A
                    ' third card with the plain name no longer equals row 6's name cell.
                    If Visitorstarters(3, 6).Value = "Y" Then
                        Visitorstarters(3, 6).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        ' Across two send-offs in one match, a vdefense of 2 goes to 1 and then to
                        ' 0. A third send-off also leaves 0.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' After the trace above, scoringsummary holds two lines for the same
                        ' player, "(YC)" then "(YRC)", while Matchsummary holds only the send-off
                        ' line.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover

                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' An empty state cell becomes "Y" here exactly as an unrecognised value
                        ' would; the method does not tell the two apart.
                        Visitorstarters(3, 6).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If

                    ' Whether row 6 took a send-off or a first yellow, this is the last change to
                    ' the visitor grid in this call; no visitor row below is compared.
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 7).Value Then
                    If Visitorstarters(3, 7).Value = "Y" Then
                        Visitorstarters(3, 7).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' With vcarded1 "Player C" the text becomes "Just like that, Player C is
                        ' sent off! Goodness...". The same text goes into Matchsummary after the
                        ' time.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' AppendText adds to the end of the existing text and leaves earlier
                        ' entries in place. Nothing in this method removes or edits a log line
                        ' once it is written.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(
                   New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 7).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If

                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 8).Value Then
                    ' Row 8 is reached only after rows 1 to 7 fail to match. For a name found in
                    ' no row, each of the ten name cells is compared once and nothing is written.
                    If Visitorstarters(3, 8).Value = "Y" Then
                        ' Every send-off block keeps the same order: state, grid repaint, button,
                        ' message, counter and label, defence, scoringsummary, pbp repaint,
                        ' Matchsummary, then the name and font.
                        Visitorstarters(3, 8).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' For row 8, as for every row, a first yellow adds no Matchsummary line.
                        ' This method adds to Matchsummary only for send-offs, while it adds to
                        ' scoringsummary for every card.
                        Visitorstarters(3, 8).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 9).Value Then
                    If Visitorstarters(3, 9).Value = "Y" Then
                        Visitorstarters(3, 9).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        ' vreds grows by one per send-off with no upper limit in this method. Ten
                        ' send-offs in ten different rows would leave it ten higher than before.
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' For a visitor second yellow in row 9 the bracketed value is still
                        ' vraw(3); the row number never appears in either log.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        ' Strikeout is applied through the cell's own Style, so replacing the
                        ' grid's default style by itself would not remove it from this cell.
                        Visitorstarters(1, 9).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 9).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 10).Value Then
                    ' Row 10 is the last row compared. A card whose name sits only at a row index
                    ' outside 1 to 10 matches nothing here and changes no cell, counter or log.
                    If Visitorstarters(3, 10).Value = "Y" Then
                        Visitorstarters(3, 10).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        ' Each send-off adds exactly one Matchsummary line, so the number of lines
                        ' this method adds there equals the number of send-offs it handles.
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' Row 10's first yellow writes the same "(YC)" entry shape as every other
                        ' row, so the entry cannot be traced back to a row.
                        Visitorstarters(3, 10).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    ' This is the last visitor repaint. When vcarded1 matches no row, no Refresh
                    ' in this branch runs and control goes straight to the final statements of the
                    ' method.
                    Visitorstarters.Refresh()
                End If

            ElseIf hcarded1 <> "" And vcarded1 = "" Then
                ' Mirrors the visitor blocks with homestarters, hreds, hredsb, hdefense and
                ' hraw(3). Mixing in a visitor variable here would change the wrong team's
                ' counters, labels or log text.
                If hcarded1 = homestarters(1, 1).Value Then
                    ' This branch needs vcarded1 to be exactly empty. A visitor name of a single
                    ' space counts as set, so a call with a home name and a space as the visitor
                    ' name goes to the both-names branch instead. The space is then looked up
                    ' among the visitor rows there.
                    If homestarters(3, 1).Value = "Y" Then
                        ' homestarters is written with the same layout as Visitorstarters: column
                        ' 3 for the "Y" or "YR" state and column 1 for the name.
                        homestarters(3, 1).Value = "YR"
                        homestarters.Refresh()
                        ' The home side disables the same single NEXTBUTTON as the visitor side;
                        ' there is no separate button per team.
                        NEXTBUTTON.Enabled = False

                        ' In this branch the home message uses the same "Just like that" wording
                        ' as the visitor one. The both-names branch words its home message
                        ' differently, so the same card can log different text depending on
                        ' whether a visitor name was also given.
                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        ' hreds is kept apart from vreds, so a home send-off never changes the
                        ' visitor count or the vredsb label.
                        hreds = hreds + 1
                        ' With hreds at 0 before this card, it becomes 1 and hredsb shows "1".
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        ' hdefense floors at zero the same way: 1 becomes 0, and 0 stays 0.
                        hdefense = hdefense - 1
                        ' A negative hdefense entering the method is raised the same way: -2
                        ' becomes -3 and then 0.
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' Home entries use hraw(3) in the bracketed field; visitor entries use
                        ' vraw(3).
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        ' Both teams write to the same Matchsummary and scoringsummary boxes, so
                        ' entries from either side interleave in the order their cards are handled
                        ' across calls.
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        ' Home names are struck through with the same font, size and "-" prefix as
                        ' visitor names, so the two grids look alike after a send-off.
                        homestarters(1, 1).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' A first home yellow touches only homestarters and scoringsummary; hreds,
                        ' hdefense, pbp and the button stay as they were.
                        homestarters(3, 1).Value = "Y"
                        ' With time.Text "40", hraw(3) "R" and hcarded1 "Player B", the entry is a
                        ' line break, "40", a tab, five spaces, a tab, " (R) ", a tab, "(YC)", a
                        ' tab and "Player B".
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    ' Only homestarters is repainted in this branch. Visitorstarters is neither
                    ' written nor repainted anywhere between here and the end of the branch.
                    homestarters.Refresh()


                ElseIf hcarded1 = homestarters(1, 2).Value Then
                    ' Home row 2 is compared only when row 1's name differs from hcarded1; the
                    ' same top-down rule as on the visitor side applies.
                    If homestarters(3, 2).Value = "Y" Then
                        homestarters(3, 2).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."

                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        ' hdefense and vdefense change independently; a home send-off leaves
                        ' vdefense exactly as it was.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' The bracketed field holds hraw(3) for home entries, so in scoringsummary
                        ' the teams differ only in that value and the name. The "(YRC)" code is
                        ' the same for both.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 2).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 3).Value Then
                    ' The same three outcomes hold for every home row. No match moves on to the
                    ' next row, "Y" becomes "YR" with a send-off, and anything else becomes "Y".
                    If homestarters(3, 3).Value = "Y" Then
                        homestarters(3, 3).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        ' Each home send-off subtracts one, so two of them take an hdefense of 3
                        ' down to 1.
                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(
           New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 3).Value = "Y"
                        ' The bracketed hraw(3) value is the same for this first yellow as it
                        ' would be for a send-off in the same call, since the method never changes
                        ' hraw.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 4).Value Then
                    If homestarters(3, 4).Value = "Y" Then
                        ' A home player sent off in row 4 ends with "YR" here and "-" before the
                        ' name in column 1. Together these keep the row out of later lookups by
                        ' plain name.
                        homestarters(3, 4).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' The send-off entry uses hcarded1 as passed in, so its name matches the
                        ' one in the pbp message that goes to Matchsummary two lines later.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 4).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 5).Value Then
                    If homestarters(3, 5).Value = "Y" Then
                        homestarters(3, 5).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False


                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        ' The floor applies per send-off, so hdefense can sit at 0 while hreds
                        ' keeps rising, and the two values stop moving in step once the floor is
                        ' reached. For example, hdefense 1 and hreds 0 become 0 and 1, then 0 and
                        ' 2.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(
          New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' This home first yellow sets the state only. The home name cell stays
                        ' plain, so the next card with the same name returns to row 5.
                        homestarters(3, 5).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 6).Value Then
                    If homestarters(3, 6).Value = "Y" Then
                        homestarters(3, 6).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        ' hredsb is repainted immediately, like vredsb, so the home red count is
                        ' on screen before the logs are written.
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 6).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 7).Value Then
                    If homestarters(3, 7).Value = "Y" Then
                        homestarters(3, 7).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' scoringsummary receives this entry now but is painted only by the final
                        ' statement of the method, so on screen it appears after Matchsummary's
                        ' line.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 7).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 8).Value Then
                    If homestarters(3, 8).Value = "Y" Then
                        homestarters(3, 8).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' pbp shows this home message until something sets pbp.Text again. A later
                        ' first yellow, home or visitor, leaves it showing.
                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 8).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 9).Value Then
                    If homestarters(3, 9).Value = "Y" Then
                        homestarters(3, 9).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 9).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 10).Value Then
                    ' Row 10 closes the home chain. A home name at no row index from 1 to 10
                    ' leaves every home cell, counter and log unchanged.
                    If homestarters(3, 10).Value = "Y" Then
                        homestarters(3, 10).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & hcarded1 & " is sent off! Goodness..."
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' In this branch every home row writes this same entry shape; only the
                        ' name at the end changes with the card.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 10).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    ' This is the last home repaint in this branch. After End If, control skips
                    ' the both-names branch and reaches the final button and log statements.
                    homestarters.Refresh()
                End If
            Else
                ' Reached when both names are set or both are empty. With both empty, the
                ' comparisons below still run against the name cells, so an empty name is looked
                ' up like any other.
                If vcarded1 = Visitorstarters(1, 1).Value Then
                    ' With both names set, the visitor rows are checked first, and the home name
                    ' only after all ten of them and the pbp check. With both names empty, a row
                    ' whose name cell is an empty string is treated like a named player, and its
                    ' log entry ends with an empty name field.
                    If Visitorstarters(3, 1).Value = "Y" Then

                        Visitorstarters(3, 1).Value = "YR"
                        Visitorstarters.Refresh()

                        ' The pbp check after the visitor rows may set this False again, which
                        ' keeps it False; only the last statement of the method turns it back on.
                        NEXTBUTTON.Enabled = False
                        ' The "Just like" opening is what the check after the visitor blocks looks
                        ' for. Keep the prefix if this message is reworded.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        ' vreds and vdefense change exactly as in the visitor-only branch, so one
                        ' call can add one to vreds and one to hreds when both named players are
                        ' sent off.
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        ' If both players are sent off, scoringsummary gets the visitor "(YRC)"
                        ' entry first and the home one second, each with its own team's raw value
                        ' in brackets.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()

                        ' strinkeover
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        Visitorstarters(1, 1).Style.Font = New Font(
           New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                    Else

                        ' A first yellow here leaves pbp as it was before the call, which is the
                        ' text the pbp check after the visitor rows then reads.
                        Visitorstarters(3, 1).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()

                ElseIf vcarded1 = Visitorstarters(1, 2).Value Then
                    If Visitorstarters(3, 2).Value = "Y" Then

                        Visitorstarters(3, 2).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' The wording is the same as in the visitor-only branch, so the pbp check
                        ' below finds its "Just like" prefix whichever row the visitor stood in.
                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        ' This is the same floor as in the visitor-only branch: with vdefense at 0
                        ' before this call, it stays 0 after the send-off.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        Visitorstarters(1, 2).Style.Font = New Font(
             New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 2).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 3).Value Then
                    If Visitorstarters(3, 3).Value = "Y" Then
                        Visitorstarters(3, 3).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        Visitorstarters(1, 3).Style.Font = New Font(
        New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 3).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 4).Value Then
                    If Visitorstarters(3, 4).Value = "Y" Then
                        Visitorstarters(3, 4).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        ' Visitor names struck through in this branch look the same as those from
                        ' the visitor-only branch; the grid keeps no record of which branch made
                        ' the change.
                        Visitorstarters(1, 4).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 4).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 5).Value Then
                    If Visitorstarters(3, 5).Value = "Y" Then
                        Visitorstarters(3, 5).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover

                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        Visitorstarters(1, 5).Style.Font = New Font(
                     New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 5).Value = "Y"
                        ' A visitor first yellow here writes its "(YC)" line before any home entry
                        ' from the same call, matching the order of the two lookups.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 6).Value Then
                    If Visitorstarters(3, 6).Value = "Y" Then
                        Visitorstarters(3, 6).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover

                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 6).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If

                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 7).Value Then
                    If Visitorstarters(3, 7).Value = "Y" Then
                        Visitorstarters(3, 7).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        ' vredsb shows the new count immediately: with vreds at 4 before this
                        ' card, it reads "5" after.
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(
                   New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 7).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If

                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 8).Value Then
                    If Visitorstarters(3, 8).Value = "Y" Then
                        Visitorstarters(3, 8).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 8).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 9).Value Then
                    If Visitorstarters(3, 9).Value = "Y" Then
                        Visitorstarters(3, 9).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        Visitorstarters(1, 9).Style.Font = New Font(
                    New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 9).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)

                    End If
                    Visitorstarters.Refresh()
                ElseIf vcarded1 = Visitorstarters(1, 10).Value Then
                    ' As in the visitor-only branch, the chain ends at row 10. With no visitor
                    ' match, no visitor counter changes and pbp keeps the text it had before the
                    ' call.
                    If Visitorstarters(3, 10).Value = "Y" Then
                        Visitorstarters(3, 10).Value = "YR"
                        Visitorstarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = "Just like that, " & vcarded1 & " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = vreds.ToString
                        vredsb.Refresh()

                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & vraw(3) & ") " + vbTab + "(YRC)" + vbTab & vcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters(3, 10).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & vraw(3) & ") " + vbTab & "(YC)" + vbTab & vcarded1)
                    End If
                    ' This is the last visitor repaint before the pbp check, so any visitor change
                    ' is on screen before the home side is looked at.
                    Visitorstarters.Refresh()
                End If
                ' bk holds what pbp shows now: either a visitor send-off message from just above,
                ' or text left over from before this call.
                Dim bk As String = pbp.Text
                ' pbp.Text may hold fewer than 9 characters here, and such text simply does not
                ' match. The text may come from the visitor blocks just
                ' above or may be left over from before this call. Testing for "Just like" ties
                ' this check to the wording of the visitor send-off message, so changing that
                ' wording changes what this check finds.
                If bk.StartsWith("Just like", StringComparison.Ordinal) Then
                    ' Worked cases: "Just like that, Player A is sent off! Goodness..." starts
                    ' with "Just like" and disables the button. "Player B is sent off!  Wow!" does
                    ' not, and leaves the button as it was. Ordinal compares character by
                    ' character with no culture rules, so case and spacing must match exactly.
                    NEXTBUTTON.Enabled = False
                End If
                ' In this branch the home side is handled after the visitor side. If both players
                ' are sent off, pbp ends up showing the home message. Both messages still reach
                ' Matchsummary, because each is appended before pbp.Text is set again.
                If hcarded1 = homestarters(1, 1).Value Then
                    ' The home lookup runs whatever happened on the visitor side, so one call can
                    ' give a card to each team.
                    If homestarters(3, 1).Value = "Y" Then
                        homestarters(3, 1).Value = "YR"
                        homestarters.Refresh()
                        ' The button is disabled again even if the visitor side or the pbp check
                        ' already did so. The value is the same, and the last statement still
                        ' enables it.
                        NEXTBUTTON.Enabled = False

                        ' This wording differs from the other send-off messages and does not start
                        ' with "Just like". The prefix check above never matches it.
                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        ' From here the home counters change exactly as in the home-only branch;
                        ' only the pbp wording differs.
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' This entry is written after any visitor entry from this call, so
                        ' scoringsummary lists the visitor card above the home card.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        ' With hcarded1 "Player B" and time.Text "40" this line reads "40", tab, "
                        ' Player B is sent off!  Wow!", with two spaces before "Wow!".
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        homestarters(1, 1).Style.Font = New Font(
              New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' A home first yellow leaves pbp untouched. If the visitor side sent
                        ' someone off, pbp still shows the visitor message when the method
                        ' returns.
                        homestarters(3, 1).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    ' This repaints the home grid for row 1; the visitor grid was last repainted
                    ' before the pbp check.
                    homestarters.Refresh()


                ElseIf hcarded1 = homestarters(1, 2).Value Then
                    If homestarters(3, 2).Value = "Y" Then
                        homestarters(3, 2).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        ' All ten home rows in this branch use the same shorter wording. Rewording
                        ' one block without the others would make the home message depend on the
                        ' row.
                        pbp.Text = hcarded1 & " is sent off!  Wow!"

                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 2).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 3).Value Then
                    ' Home rows 3 to 10 repeat row 1's steps with their own row index. The state
                    ' cell and name cell of the matched row are the only grid cells written.
                    If homestarters(3, 3).Value = "Y" Then
                        homestarters(3, 3).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(
           New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 3).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 4).Value Then
                    If homestarters(3, 4).Value = "Y" Then
                        homestarters(3, 4).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        ' With hreds at 2 before this card, it becomes 3 and hredsb reads "3"; the
                        ' home-only branch would give the same count for the same card.
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 4).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 5).Value Then
                    If homestarters(3, 5).Value = "Y" Then
                        homestarters(3, 5).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False


                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        ' Worked numbers for a call in which both players are sent off: vdefense 2
                        ' and hdefense 2 become 1 and 1, and vreds and hreds each rise by one.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(
          New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 5).Value = "Y"
                        ' A home first yellow in this branch writes the same "(YC)" entry as in
                        ' the home-only branch. The branches differ only on send-offs, and there
                        ' only in the pbp and Matchsummary text.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 6).Value Then
                    If homestarters(3, 6).Value = "Y" Then
                        homestarters(3, 6).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' The home entry uses hraw(3) even in this branch, where a visitor entry
                        ' using vraw(3) may have been appended moments before.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 6).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 7).Value Then
                    If homestarters(3, 7).Value = "Y" Then
                        homestarters(3, 7).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 7).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 8).Value Then
                    If homestarters(3, 8).Value = "Y" Then
                        homestarters(3, 8).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        ' The line break before the entry keeps each card on its own line, whether
                        ' it comes from the visitor or the home side of this call.
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 8).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 9).Value Then
                    If homestarters(3, 9).Value = "Y" Then
                        homestarters(3, 9).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()


                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        ' Matchsummary gets this home line after any visitor send-off line from
                        ' the same call, both stamped with the same time.Text.
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        homestarters(3, 9).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    homestarters.Refresh()
                ElseIf hcarded1 = homestarters(1, 10).Value Then
                    ' This is the last home row compared in this branch. With no home match,
                    ' hreds, hdefense and the home grid stay as they were, and only the visitor
                    ' side's changes remain.
                    If homestarters(3, 10).Value = "Y" Then
                        homestarters(3, 10).Value = "YR"
                        homestarters.Refresh()
                        NEXTBUTTON.Enabled = False

                        pbp.Text = hcarded1 & " is sent off!  Wow!"
                        hreds = hreds + 1
                        hredsb.Text = hreds.ToString
                        hredsb.Refresh()

                        hdefense = hdefense - 1

                        If hdefense < 0 Then
                            hdefense = 0
                        End If
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab + "     " + vbTab & " (" & hraw(3) & ") " + vbTab + "(YRC)" + vbTab & hcarded1)
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab + " " + pbp.Text)
                        Matchsummary.Refresh()
                        ' strinkeover
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(
            New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' On a home first yellow in this last row, pbp keeps whatever the visitor
                        ' side or an earlier call left in it.
                        homestarters(3, 10).Value = "Y"
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " + vbTab & " (" & hraw(3) & ") " + vbTab & "(YC)" + vbTab & hcarded1)

                    End If
                    ' This is the final home repaint; control then reaches the closing statements
                    ' that enable NEXTBUTTON and paint scoringsummary.
                    homestarters.Refresh()
                End If
            End If

        ' Every path through the method ends here, so NEXTBUTTON is always enabled on return. The
        ' False settings in the send-off blocks last only while this method runs, including the
        ' Refresh calls in between.
        NEXTBUTTON.Enabled = True
        ' scoringsummary is repainted only here, once for all the cards handled in this call.
        scoringsummary.Refresh()
    End Sub

End Class
