Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the form's Load event and builds a fresh match screen in one pass. It resets the
    ''' shared match values and writes the welcome line, then colours both teams. It copies each
    ''' side's 11 starters and 6 bench players from the Intro form's grids and styles every copied
    ''' cell. Then it sets both substitution labels, zeroes the stat counters and picks the kickoff
    ''' side at random. It reads hraw up to index 17 and vraw up to index 16, so shorter arrays
    ''' throw IndexOutOfRangeException. This method enables NEXTBUTTON only in its last lines, so an
    ''' earlier exception leaves the button as it was.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Math.Max only grows the client area and never shrinks it, and the width is kept as it
        ' is. For example, a client height of 500 with NEXTBUTTON.Bottom at 520 becomes 522, which
        ' leaves two pixels below the button. A height of 600 stays 600. Bottom is measured inside
        ' the button's parent, so the sum matches the form's client area only when the button sits
        ' directly on the form.
        Me.ClientSize = New Size(Me.ClientSize.Width, Math.Max(Me.ClientSize.Height, NEXTBUTTON.Bottom + 2))
        ' defensecalc rates the home defence from this pair, as it rates the visitors' from vraw(18) & hraw(15).
        hdefensecheck = hraw(17) & vraw(16)
        ' The & operator joins the two values as text, so hraw(17) = "3" and vraw(16) = "5" give
        ' hdefensecheck "35", not 8. The call comes before gameover and the other shared values
        ' are reset below. If defensecalc writes any of those values, the reset that follows wins.
        defensecalc()
        ' These values are not local, so they are reset here before the rest of the load reads or
        ' displays anything.
        gameover = False
        ' Goldengoal and Goldengoaled are separate flags, and both are cleared here along with
        ' gameover. A value left True by an earlier match in the same shared state therefore does
        ' not carry over into this one.
        Goldengoal = False
        Goldengoaled = False
        winner = ""
        zone = 4.5
        ' timer is a shared counter and is separate from the Timer1 control configured below.
        ' Setting it to zero neither starts nor stops Timer1.
        timer = 0
        ' The timer is switched off before its interval changes, so no tick can run while the
        ' screen is still half built. System.Windows.Forms.Timer rejects an Interval below 1, so
        ' speed must be at least 1.
        Timer1.Enabled = False
        ' The speed button opens at "SPEED [100%]", so auto roll opens at that speed too.
        speed = 4000
        ' Interval is in milliseconds, so a speed of 4000 means one tick every four seconds.
        ' Timer1 stays disabled after this, because nothing in this method sets Enabled back to
        ' True. Ticks begin only when other code enables the timer.
        Timer1.Interval = speed
        ' The comparison is exact and case-sensitive. Any menu text other than "SOUND ON",
        ' including a lower-case variant, shows the button as OFF.
        If Intro.Menu_Sound.Text = "SOUND ON" Then
            ' Button1's caption is copied from Intro.Menu_Sound once, at load. A later change to
            ' that menu text does not update this caption unless other code does.
            Button1.Text = "SOUND [ON]"
        Else : Button1.Text = "SOUND [OFF]"
        End If

        ' Only index 0 means a human player. Any other index, including -1 when nothing is
        ' selected, hands the visitors to the CPU.
        If Intro.vcontrol.SelectedIndex = 0 Then
            ' V_CONTROL and H_CONTROL read separate Intro lists. The two sides can therefore be
            ' any mix: both HUMAN, both CPU, or one of each.
            V_CONTROL.Text = "HUMAN"
        Else : V_CONTROL.Text = "CPU"
        End If

        ' The home side follows the same rule, with index 0 for a human and anything else for the
        ' CPU.
        If Intro.hcontrol.SelectedIndex = 0 Then
            ' As with the visitors, this is a text label read once from Intro.hcontrol at load.
            ' Changing the Intro list afterwards does not change it.
            H_CONTROL.Text = "HUMAN"
        Else : H_CONTROL.Text = "CPU"
        End If
        ' shotaction, PKresultforbox and refstoppage are reset with the other shared values, but
        ' this method does not read any of them again. Their start values matter only to code that
        ' runs after the load.
        shotaction = False
        ' PKresultforbox starts as one space character, so its Length is 1, not 0.
        PKresultforbox = " "
        refstoppage = 1
        ' The test compares the two Intro text boxes, but the prefix is written into vraw(0),
        ' which is the value the welcome line reads. The on-screen visitor name is taken from
        ' Intro.visitorname.Text further down, so it never carries the prefix. If the form loads
        ' again with the same names and vraw(0) has not been refilled in between, the prefix
        ' stacks and gives "(v)(v)City".
        If Intro.visitorname.Text = Intro.homename.Text Then
            ' Two teams with identical display names would read the same in the welcome line, so
            ' the visitor's name gets a "(v)" prefix. For example, both named "City" makes vraw(0)
            ' "(v)City". vraw is not local to this method, so the prefix stays in vraw(0) for
            ' everything that reads it after this load.
            vraw(0) = "(v)" & vraw(0)
        End If
        ' ComboBox3 only picks which of the two wording blocks below is used. Inside each block,
        ' vraw(2) and hraw(2) choose one of four sentences, so eight welcome lines are possible.
        If Intro.ComboBox3.SelectedIndex = 0 Then
            ' vraw(2) and hraw(2) choose whether a team is written as "the " plus field 0 plus
            ' field 1, or as field 0 alone. For example, vraw = "North", "Stars", "1" gives "the
            ' North Stars", and vraw(2) = "0" gives just "North". ComboBox3 index 0 names the
            ' venue from hraw(5).
            If vraw(2) = "1" And hraw(2) = "1" Then
                ' Take hraw(5) = "Park", vraw = "North", "Stars" and hraw = "South", "Rovers".
                ' With both flags "1" this gives "Welcome to Park for today's match between the
                ' North Stars and the South Rovers!". Only the exact texts "1" and "0" count. For
                ' example, vraw(2) = "1" with hraw(2) = "2" matches none of the first three tests
                ' and falls to the Else. In that case even the visitors lose their "the" and field
                ' 1.
                pbp.Text = "Welcome to " & hraw(5) & " for today's match between the " & vraw(0) & " " & vraw(1) & " and the " & hraw(0) & " " & hraw(1) & "!"
            ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                ' Only the home side is written in the long form here. Visitors "North" with home
                ' "South Rovers" give "...between North and the South Rovers!".
                pbp.Text = "Welcome to " & hraw(5) & " for today's match between " & vraw(0) & " and the " & hraw(0) & " " & hraw(1) & "!"
            ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                ' This is the mirror case. The visitors keep "the" plus both fields and the home
                ' side shows field 0 alone, for example "...between the North Stars and South!".
                pbp.Text = "Welcome to " & hraw(5) & " for today's match between the " & vraw(0) & " " & vraw(1) & " and " & hraw(0) & "!"
            Else : pbp.Text = "Welcome to " & hraw(5) & " for today's match between " & vraw(0) & " and " & hraw(0) & "!"
            End If
        Else
            ' Any ComboBox3 index other than 0, including -1 for no selection, uses this
            ' venue-free wording and never reads hraw(5).
            If vraw(2) = "1" And hraw(2) = "1" Then
                ' The venue-free wording changes with the visitor flag. When vraw(2) is "1" the
                ' line says "featuring the" before the visitors, and otherwise it says "between".
                ' The home flag only decides whether "the" and hraw(1) follow.
                pbp.Text = "Welcome to the site of today's match, featuring the " & vraw(0) & " " & vraw(1) & " and the " & hraw(0) & " " & hraw(1) & "!"
            ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                pbp.Text = "Welcome to the site of today's match between " & vraw(0) & " and the " & hraw(0) & " " & hraw(1) & "!"
            ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                pbp.Text = "Welcome to the site of today's match, featuring the " & vraw(0) & " " & vraw(1) & " and " & hraw(0) & "!"
            Else : pbp.Text = "Welcome to the site of today's match between " & vraw(0) & " and " & hraw(0) & "!"
            End If
        End If
        ' Refresh asks the label to repaint at once instead of waiting for the next paint message.
        ' The new welcome text is drawn right away if the label is already visible.
        pbp.Refresh()
        ' The team colours come from text fields, which are converted to Integer for
        ' Color.FromArgb(red, green, blue). Fields 6 to 8 are the background and fields 9 to 11
        ' are the text colour. Each value must parse to a number from 0 to 255. A value outside
        ' that range makes FromArgb throw ArgumentException, and non-numeric text fails the
        ' conversion.
        homename.ForeColor = Color.FromArgb(hraw(9), hraw(10), hraw(11))
        ' For example, hraw(6), hraw(7) and hraw(8) = "0", "128", "0" give a background of RGB (0,
        ' 128, 0). The home name label is coloured first because the home stat labels, panels,
        ' grid cells and substitution label below all copy their colours from homename, not from
        ' hraw.
        homename.BackColor = Color.FromArgb(hraw(6), hraw(7), hraw(8))
        ' This text is replaced further down by Intro.visitorname.Text, so vteamname only shows if
        ' that later line is removed.
        visitorname.Text = vteamname
        ' visitorname is repainted with the vteamname text and the vraw colours. Both the text and
        ' the colours are replaced later in this method, so this drawing lasts only until the next
        ' repaint.
        visitorname.Refresh()
        ' The home name on screen comes from Intro.homename.Text, while the welcome line was built
        ' from hraw(0) and hraw(1). The two can differ when those sources hold different text.
        homename.Text = Intro.homename.Text
        Label9.Text = "TEAM STATS"
        ' Label11 is given the same text again further down, next to its visitor colour. Only its
        ' colour is new at that point.
        Label11.Text = "TEAM STATS"
        ' The stat labels copy homename.ForeColor, so the home colours above must be set before
        ' these lines run.
        Label9.ForeColor = homename.ForeColor
        ' Label9 is repainted immediately. The other home stat labels below only change colour,
        ' and changing ForeColor invalidates a control, so they repaint on the next paint pass.
        Label9.Refresh()
        ' Only ForeColor is set on the home stat labels, and their background and text are left as
        ' they were. The counters zeroed near the end of this method are not written into these
        ' labels here.
        hshotssb.ForeColor = homename.ForeColor
        hsogsb.ForeColor = homename.ForeColor
        hsavessb.ForeColor = homename.ForeColor
        hcornerssb.ForeColor = homename.ForeColor
        hfoulssb.ForeColor = homename.ForeColor
        hyellowsb.ForeColor = homename.ForeColor
        hredsb.ForeColor = homename.ForeColor
        Label8.ForeColor = homename.ForeColor
        ' This is the visitor equivalent of the home colours, taken from the same vraw field
        ' positions 6 to 11.
        visitorname.ForeColor = Color.FromArgb(vraw(9), vraw(10), vraw(11))
        ' FromArgb still runs on vraw(6) to vraw(11), even though visitorname is recoloured from
        ' the Intro screen later. A bad visitor colour field therefore throws here and stops the
        ' load before any grid is filled.
        visitorname.BackColor = Color.FromArgb(vraw(6), vraw(7), vraw(8))
        ' Color is a value type, so Panel1 and Panel2 take the home background as it is at this
        ' moment. A later change to homename.BackColor would not reach them.
        Panel2.BackColor = homename.BackColor
        Panel1.BackColor = homename.BackColor
        ' Panel3 and Panel4 copy the visitor back colour as vraw gives it at this point. Later,
        ' visitorname is re-coloured from the Intro screen, and these two panels are not touched
        ' again.
        Panel3.BackColor = visitorname.BackColor
        Panel4.BackColor = visitorname.BackColor
        ' The row height settings must come before any Rows.Add. RowTemplate only shapes rows
        ' added after it is set, and AutoSizeRowsMode None stops the grid from growing rows back
        ' to fit their text. With these settings, rows stay 14 pixels high.
        homestarters.AllowUserToResizeRows = False
        homestarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        homestarters.RowTemplate.Height = 14
        homebench.AllowUserToResizeRows = False
        homebench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        homebench.RowTemplate.Height = 14
        '-----------------------------------------------------------
        Dim row As String() =
                                 New String() {"GK", Intro.homestarters(1, 0).Value, Intro.homestarters(2, 0).Value, "", ""}
        ' The first starter row is the goalkeeper. Column 0 is always "GK" here, and
        ' Intro.homestarters(0, 0) is never read. Column 4 of this row is left empty, while every
        ' outfield row gets "0".
        homestarters.Rows.Add(row)
        ' Each array fills one grid row, one value per column, in column order. Columns 0 to 2
        ' copy the Intro grid's cells for the same row. Column 3 starts empty and column 4 starts
        ' at "0". Intro.homestarters must have at least 11 rows and 3 columns, or the indexer
        ' throws.
        row = New String() {Intro.homestarters(0, 1).Value, Intro.homestarters(1, 1).Value, Intro.homestarters(2, 1).Value, "", "0"}
        ' Each New String() creates a fresh array, so reusing the row variable for the next player
        ' does not alter a row already added. The Intro cells' values are Objects, and assigning
        ' them into a String array converts them to text, so a cell holding a number becomes its
        ' text form.
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 2).Value, Intro.homestarters(1, 2).Value, Intro.homestarters(2, 2).Value, "", "0"}
        ' Row indexes here match Intro's grid. Intro row 2 becomes row 2 in this grid, so a player
        ' keeps the same position in both.
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 3).Value, Intro.homestarters(1, 3).Value, Intro.homestarters(2, 3).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 4).Value, Intro.homestarters(1, 4).Value, Intro.homestarters(2, 4).Value, "", "0"}
        ' Each Rows.Add appends at the next index. The row number here stays equal to the Intro
        ' row index only because rows are added in order 1 to 10, with nothing inserted or removed
        ' between the adds.
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 5).Value, Intro.homestarters(1, 5).Value, Intro.homestarters(2, 5).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 6).Value, Intro.homestarters(1, 6).Value, Intro.homestarters(2, 6).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 7).Value, Intro.homestarters(1, 7).Value, Intro.homestarters(2, 7).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 8).Value, Intro.homestarters(1, 8).Value, Intro.homestarters(2, 8).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 9).Value, Intro.homestarters(1, 9).Value, Intro.homestarters(2, 9).Value, "", "0"}
        homestarters.Rows.Add(row)
        row = New String() {Intro.homestarters(0, 10).Value, Intro.homestarters(1, 10).Value, Intro.homestarters(2, 10).Value, "", "0"}
        ' This is row 10, the eleventh and last starter. After it the grid holds rows 0 to 10, the
        ' range the cell styling below addresses. If Intro's grid is shorter, the read throws and
        ' this grid is left with only the rows added so far.
        homestarters.Rows.Add(row)
        ' The bench copies the first six rows of Intro.homebench with the same five-column layout
        ' as the starters. Unlike the starters, bench row 0 keeps its own column 0 value from
        ' Intro.
        row = New String() {Intro.homebench(0, 0).Value, Intro.homebench(1, 0).Value, Intro.homebench(2, 0).Value, "", "0"}
        ' Bench rows here are numbered 0 to 5, matching Intro.homebench rows 0 to 5. Any Intro
        ' bench rows after row 5 are not copied.
        homebench.Rows.Add(row)
        row = New String() {Intro.homebench(0, 1).Value, Intro.homebench(1, 1).Value, Intro.homebench(2, 1).Value, "", "0"}
        homebench.Rows.Add(row)
        row = New String() {Intro.homebench(0, 2).Value, Intro.homebench(1, 2).Value, Intro.homebench(2, 2).Value, "", "0"}
        homebench.Rows.Add(row)
        row = New String() {Intro.homebench(0, 3).Value, Intro.homebench(1, 3).Value, Intro.homebench(2, 3).Value, "", "0"}
        homebench.Rows.Add(row)
        row = New String() {Intro.homebench(0, 4).Value, Intro.homebench(1, 4).Value, Intro.homebench(2, 4).Value, "", "0"}
        homebench.Rows.Add(row)
        ' The last bench row gets an empty column 4 instead of "0", matching the goalkeeper row of
        ' the starters.
        row = New String() {Intro.homebench(0, 5).Value, Intro.homebench(1, 5).Value, Intro.homebench(2, 5).Value, "", ""}
        homebench.Rows.Add(row)

        ' Cell styles can only be set once the rows exist, because the (column, row) indexer
        ' throws for a row that has not been added. This block and the next one cover every cell,
        ' columns 0 to 4 and rows 0 to 10. A sixth column or a twelfth starter would show the
        ' grid's default colours.
        homestarters(0, 0).Style.BackColor = homename.BackColor
        ' Each style line reads homename's colours at the moment it runs, and Color is a value
        ' type. Each cell therefore keeps this colour even if homename is recoloured afterwards.
        homestarters(0, 0).Style.ForeColor = homename.ForeColor
        homestarters(0, 1).Style.BackColor = homename.BackColor
        homestarters(0, 1).Style.ForeColor = homename.ForeColor
        homestarters(0, 2).Style.BackColor = homename.BackColor
        homestarters(0, 2).Style.ForeColor = homename.ForeColor
        homestarters(1, 0).Style.BackColor = homename.BackColor
        homestarters(1, 0).Style.ForeColor = homename.ForeColor
        homestarters(1, 1).Style.BackColor = homename.BackColor
        homestarters(1, 1).Style.ForeColor = homename.ForeColor
        homestarters(1, 2).Style.BackColor = homename.BackColor
        homestarters(1, 2).Style.ForeColor = homename.ForeColor
        homestarters(2, 0).Style.BackColor = homename.BackColor
        homestarters(2, 0).Style.ForeColor = homename.ForeColor
        homestarters(2, 1).Style.BackColor = homename.BackColor
        homestarters(2, 1).Style.ForeColor = homename.ForeColor
        homestarters(2, 2).Style.BackColor = homename.BackColor
        homestarters(2, 2).Style.ForeColor = homename.ForeColor
        ' Reading a cell's Style gives that cell its own style object, and a value set on it
        ' overrides the row, column and grid defaults. These lines fix the colours cell by cell,
        ' so a row added later gets none of them.
        homestarters(0, 3).Style.BackColor = homename.BackColor
        homestarters(0, 3).Style.ForeColor = homename.ForeColor
        homestarters(1, 3).Style.BackColor = homename.BackColor
        homestarters(1, 3).Style.ForeColor = homename.ForeColor
        homestarters(2, 3).Style.BackColor = homename.BackColor
        homestarters(2, 3).Style.ForeColor = homename.ForeColor
        homestarters(0, 4).Style.BackColor = homename.BackColor
        homestarters(0, 4).Style.ForeColor = homename.ForeColor
        homestarters(1, 4).Style.BackColor = homename.BackColor
        homestarters(1, 4).Style.ForeColor = homename.ForeColor
        homestarters(2, 4).Style.BackColor = homename.BackColor
        homestarters(2, 4).Style.ForeColor = homename.ForeColor
        homestarters(0, 5).Style.BackColor = homename.BackColor
        homestarters(0, 5).Style.ForeColor = homename.ForeColor
        homestarters(1, 5).Style.BackColor = homename.BackColor
        homestarters(1, 5).Style.ForeColor = homename.ForeColor
        homestarters(2, 5).Style.BackColor = homename.BackColor
        homestarters(2, 5).Style.ForeColor = homename.ForeColor
        ' Rows 3 to 10 are styled one row at a time for columns 0 to 2. The order does not matter,
        ' because each line touches only the cell it names.
        homestarters(0, 6).Style.BackColor = homename.BackColor
        homestarters(0, 6).Style.ForeColor = homename.ForeColor
        homestarters(1, 6).Style.BackColor = homename.BackColor
        homestarters(1, 6).Style.ForeColor = homename.ForeColor
        homestarters(2, 6).Style.BackColor = homename.BackColor
        homestarters(2, 6).Style.ForeColor = homename.ForeColor
        homestarters(0, 7).Style.BackColor = homename.BackColor
        homestarters(0, 7).Style.ForeColor = homename.ForeColor
        homestarters(1, 7).Style.BackColor = homename.BackColor
        homestarters(1, 7).Style.ForeColor = homename.ForeColor
        homestarters(2, 7).Style.BackColor = homename.BackColor
        homestarters(2, 7).Style.ForeColor = homename.ForeColor
        homestarters(0, 8).Style.BackColor = homename.BackColor
        homestarters(0, 8).Style.ForeColor = homename.ForeColor
        homestarters(1, 8).Style.BackColor = homename.BackColor
        homestarters(1, 8).Style.ForeColor = homename.ForeColor
        homestarters(2, 8).Style.BackColor = homename.BackColor
        homestarters(2, 8).Style.ForeColor = homename.ForeColor
        homestarters(0, 9).Style.BackColor = homename.BackColor
        homestarters(0, 9).Style.ForeColor = homename.ForeColor
        homestarters(1, 9).Style.BackColor = homename.BackColor
        homestarters(1, 9).Style.ForeColor = homename.ForeColor
        homestarters(2, 9).Style.BackColor = homename.BackColor
        homestarters(2, 9).Style.ForeColor = homename.ForeColor
        homestarters(0, 10).Style.BackColor = homename.BackColor
        homestarters(0, 10).Style.ForeColor = homename.ForeColor
        homestarters(1, 10).Style.BackColor = homename.BackColor
        homestarters(1, 10).Style.ForeColor = homename.ForeColor
        homestarters(2, 10).Style.BackColor = homename.BackColor
        homestarters(2, 10).Style.ForeColor = homename.ForeColor
        ' Columns 3 and 4 are styled separately, going from row 10 down to row 0. The direction
        ' has no effect, but each of these 22 cells must appear once, or that cell keeps the
        ' grid's default colours.
        homestarters(4, 10).Style.BackColor = homename.BackColor
        homestarters(4, 10).Style.ForeColor = homename.ForeColor
        homestarters(3, 10).Style.BackColor = homename.BackColor
        homestarters(3, 10).Style.ForeColor = homename.ForeColor
        homestarters(4, 9).Style.BackColor = homename.BackColor
        homestarters(4, 9).Style.ForeColor = homename.ForeColor
        homestarters(3, 9).Style.BackColor = homename.BackColor
        homestarters(3, 9).Style.ForeColor = homename.ForeColor
        homestarters(4, 8).Style.BackColor = homename.BackColor
        homestarters(4, 8).Style.ForeColor = homename.ForeColor
        homestarters(3, 8).Style.BackColor = homename.BackColor
        homestarters(3, 8).Style.ForeColor = homename.ForeColor
        homestarters(4, 7).Style.BackColor = homename.BackColor
        homestarters(4, 7).Style.ForeColor = homename.ForeColor
        homestarters(3, 7).Style.BackColor = homename.BackColor
        homestarters(3, 7).Style.ForeColor = homename.ForeColor
        homestarters(4, 6).Style.BackColor = homename.BackColor
        homestarters(4, 6).Style.ForeColor = homename.ForeColor
        homestarters(3, 6).Style.BackColor = homename.BackColor
        homestarters(3, 6).Style.ForeColor = homename.ForeColor
        homestarters(4, 5).Style.BackColor = homename.BackColor
        homestarters(4, 5).Style.ForeColor = homename.ForeColor
        homestarters(3, 5).Style.BackColor = homename.BackColor
        homestarters(3, 5).Style.ForeColor = homename.ForeColor
        homestarters(4, 4).Style.BackColor = homename.BackColor
        homestarters(4, 4).Style.ForeColor = homename.ForeColor
        homestarters(3, 4).Style.BackColor = homename.BackColor
        homestarters(3, 4).Style.ForeColor = homename.ForeColor
        homestarters(4, 3).Style.BackColor = homename.BackColor
        homestarters(4, 3).Style.ForeColor = homename.ForeColor
        homestarters(3, 3).Style.BackColor = homename.BackColor
        homestarters(3, 3).Style.ForeColor = homename.ForeColor
        homestarters(4, 2).Style.BackColor = homename.BackColor
        homestarters(4, 2).Style.ForeColor = homename.ForeColor
        homestarters(3, 2).Style.BackColor = homename.BackColor
        homestarters(3, 2).Style.ForeColor = homename.ForeColor
        homestarters(4, 1).Style.BackColor = homename.BackColor
        homestarters(4, 1).Style.ForeColor = homename.ForeColor
        homestarters(3, 1).Style.BackColor = homename.BackColor
        homestarters(3, 1).Style.ForeColor = homename.ForeColor
        homestarters(4, 0).Style.BackColor = homename.BackColor
        homestarters(4, 0).Style.ForeColor = homename.ForeColor
        homestarters(3, 0).Style.BackColor = homename.BackColor
        homestarters(3, 0).Style.ForeColor = homename.ForeColor
        ' The selected cells swap the team's colours, so a highlighted player shows text colour on
        ' background colour and the reverse. The list must cover the same 55 cells as the plain
        ' colours above.
        homestarters(0, 0).Style.SelectionBackColor = homename.ForeColor
        ' For example, with white text on a dark blue background, a selected cell shows dark blue
        ' text on white. In every line of this block, SelectionBackColor takes the ForeColor and
        ' SelectionForeColor takes the BackColor.
        homestarters(0, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(0, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(0, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(1, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(1, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(2, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(2, 10).Style.SelectionForeColor = homename.BackColor
        ' The selection colours for columns 3 and 4 follow, again from row 10 down. These are the
        ' cells that started with empty text and with "0".
        homestarters(3, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 10).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 10).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 9).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 9).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 8).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 8).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 7).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 7).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 6).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 6).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 5).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 5).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 4).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 4).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 3).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 3).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 2).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 2).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 1).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 1).Style.SelectionForeColor = homename.BackColor
        homestarters(3, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(3, 0).Style.SelectionForeColor = homename.BackColor
        homestarters(4, 0).Style.SelectionBackColor = homename.ForeColor
        homestarters(4, 0).Style.SelectionForeColor = homename.BackColor

        ' The home bench is styled the same way over columns 0 to 4 and rows 0 to 5.
        homebench(0, 0).Style.BackColor = homename.BackColor
        ' Bench cells use the same home colours as the starters. The bench grid has only rows 0 to
        ' 5, so using a row index of 6 here would throw, because no such row exists.
        homebench(0, 0).Style.ForeColor = homename.ForeColor
        homebench(0, 1).Style.BackColor = homename.BackColor
        homebench(0, 1).Style.ForeColor = homename.ForeColor
        homebench(0, 2).Style.BackColor = homename.BackColor
        homebench(0, 2).Style.ForeColor = homename.ForeColor
        homebench(1, 0).Style.BackColor = homename.BackColor
        homebench(1, 0).Style.ForeColor = homename.ForeColor
        homebench(1, 1).Style.BackColor = homename.BackColor
        homebench(1, 1).Style.ForeColor = homename.ForeColor
        homebench(1, 2).Style.BackColor = homename.BackColor
        homebench(1, 2).Style.ForeColor = homename.ForeColor
        homebench(2, 0).Style.BackColor = homename.BackColor
        homebench(2, 0).Style.ForeColor = homename.ForeColor
        homebench(2, 1).Style.BackColor = homename.BackColor
        homebench(2, 1).Style.ForeColor = homename.ForeColor
        homebench(2, 2).Style.BackColor = homename.BackColor
        homebench(2, 2).Style.ForeColor = homename.ForeColor
        homebench(0, 3).Style.BackColor = homename.BackColor
        homebench(0, 3).Style.ForeColor = homename.ForeColor
        homebench(1, 3).Style.BackColor = homename.BackColor
        homebench(1, 3).Style.ForeColor = homename.ForeColor
        homebench(2, 3).Style.BackColor = homename.BackColor
        homebench(2, 3).Style.ForeColor = homename.ForeColor
        homebench(0, 4).Style.BackColor = homename.BackColor
        homebench(0, 4).Style.ForeColor = homename.ForeColor
        homebench(1, 4).Style.BackColor = homename.BackColor
        homebench(1, 4).Style.ForeColor = homename.ForeColor
        homebench(2, 4).Style.BackColor = homename.BackColor
        homebench(2, 4).Style.ForeColor = homename.ForeColor
        homebench(0, 5).Style.BackColor = homename.BackColor
        homebench(0, 5).Style.ForeColor = homename.ForeColor
        homebench(1, 5).Style.BackColor = homename.BackColor
        homebench(1, 5).Style.ForeColor = homename.ForeColor
        homebench(2, 5).Style.BackColor = homename.BackColor
        homebench(2, 5).Style.ForeColor = homename.ForeColor
        ' For columns 3 and 4, ForeColor is set before BackColor. The order inside a cell does not
        ' matter, because they are separate properties of the same style.
        homebench(3, 5).Style.ForeColor = homename.ForeColor
        homebench(3, 5).Style.BackColor = homename.BackColor
        homebench(4, 5).Style.ForeColor = homename.ForeColor
        homebench(4, 5).Style.BackColor = homename.BackColor
        homebench(3, 4).Style.ForeColor = homename.ForeColor
        homebench(3, 4).Style.BackColor = homename.BackColor
        homebench(4, 4).Style.ForeColor = homename.ForeColor
        homebench(4, 4).Style.BackColor = homename.BackColor
        homebench(3, 3).Style.ForeColor = homename.ForeColor
        homebench(3, 3).Style.BackColor = homename.BackColor
        homebench(4, 3).Style.ForeColor = homename.ForeColor
        homebench(4, 3).Style.BackColor = homename.BackColor
        homebench(3, 2).Style.ForeColor = homename.ForeColor
        homebench(3, 2).Style.BackColor = homename.BackColor
        homebench(4, 2).Style.ForeColor = homename.ForeColor
        homebench(4, 2).Style.BackColor = homename.BackColor
        homebench(3, 1).Style.ForeColor = homename.ForeColor
        homebench(3, 1).Style.BackColor = homename.BackColor
        homebench(4, 1).Style.ForeColor = homename.ForeColor
        homebench(4, 1).Style.BackColor = homename.BackColor
        homebench(3, 0).Style.ForeColor = homename.ForeColor
        homebench(3, 0).Style.BackColor = homename.BackColor
        homebench(4, 0).Style.ForeColor = homename.ForeColor
        homebench(4, 0).Style.BackColor = homename.BackColor
        ' The bench selection colours swap the pair just as on the starters grid, so a selected
        ' bench player looks the same as a selected starter.
        homebench(0, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 0).Style.SelectionForeColor = homename.BackColor
        homebench(0, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 1).Style.SelectionForeColor = homename.BackColor
        homebench(0, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 2).Style.SelectionForeColor = homename.BackColor
        homebench(1, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 0).Style.SelectionForeColor = homename.BackColor
        homebench(1, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 1).Style.SelectionForeColor = homename.BackColor
        homebench(1, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 2).Style.SelectionForeColor = homename.BackColor
        homebench(2, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 0).Style.SelectionForeColor = homename.BackColor
        homebench(2, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 1).Style.SelectionForeColor = homename.BackColor
        homebench(2, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 2).Style.SelectionForeColor = homename.BackColor
        homebench(0, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 3).Style.SelectionForeColor = homename.BackColor
        homebench(1, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 3).Style.SelectionForeColor = homename.BackColor
        homebench(2, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 3).Style.SelectionForeColor = homename.BackColor
        homebench(0, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 4).Style.SelectionForeColor = homename.BackColor
        homebench(1, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 4).Style.SelectionForeColor = homename.BackColor
        homebench(2, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 4).Style.SelectionForeColor = homename.BackColor
        homebench(0, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(0, 5).Style.SelectionForeColor = homename.BackColor
        homebench(1, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(1, 5).Style.SelectionForeColor = homename.BackColor
        homebench(2, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(2, 5).Style.SelectionForeColor = homename.BackColor
        ' The last 12 bench cells, columns 3 and 4 for rows 0 to 5, get their selection colours
        ' here, completing all 30 home bench cells.
        homebench(3, 5).Style.SelectionForeColor = homename.BackColor
        homebench(3, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 5).Style.SelectionForeColor = homename.BackColor
        homebench(4, 5).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 4).Style.SelectionForeColor = homename.BackColor
        homebench(3, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 4).Style.SelectionForeColor = homename.BackColor
        homebench(4, 4).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 3).Style.SelectionForeColor = homename.BackColor
        homebench(3, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 3).Style.SelectionForeColor = homename.BackColor
        homebench(4, 3).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 2).Style.SelectionForeColor = homename.BackColor
        homebench(3, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 2).Style.SelectionForeColor = homename.BackColor
        homebench(4, 2).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 1).Style.SelectionForeColor = homename.BackColor
        homebench(3, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 1).Style.SelectionForeColor = homename.BackColor
        homebench(4, 1).Style.SelectionBackColor = homename.ForeColor
        homebench(3, 0).Style.SelectionForeColor = homename.BackColor
        homebench(3, 0).Style.SelectionBackColor = homename.ForeColor
        homebench(4, 0).Style.SelectionForeColor = homename.BackColor
        homebench(4, 0).Style.SelectionBackColor = homename.ForeColor
        ' Adding the first row makes a cell current and selected. Clearing the selection keeps
        ' that cell from showing in the inverted selection colours.
        homebench.ClearSelection()
        homestarters.ClearSelection()
        ' The strike-through test reads the first character of each bench name in column 1, and
        ' Strings.Left gives "" for an empty name. A name such as "-Smith" is drawn struck
        ' through, and any other first character leaves the default font.
        Dim rawsub As String = homebench(1, 0).Value
        ' The value is read back from this form's own bench grid, which now holds the copy from
        ' Intro. The test therefore sees the same text as the displayed cell.
        Dim firstchar As String = Strings.Left(rawsub, 1)
        ' The comparison is with the single character "-" only. A name that starts with a space
        ' before the dash, such as " -Smith", is not struck through.
        If firstchar = "-" Then
            ' The FontFamily constructor throws ArgumentException when no installed font has this
            ' name, and that would stop the load here. Each struck cell gets its own new 8.25
            ' point Font.
            homebench(1, 0).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' This is the same check for bench rows 1 to 5. Only the name cell gets the strike-out
        ' font, and the rest of the row keeps the grid's font. The new Font is assigned through
        ' Style.Font, so the colours set above on this cell stay as they are.
        rawsub = homebench(1, 1).Value
        ' rawsub and firstchar are reused for every bench row. Each row overwrites both before its
        ' test, so no value carries over from one row to the next.
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            homebench(1, 1).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = homebench(1, 2).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            homebench(1, 2).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' Only column 1 is tested. A "-" in column 0 or column 2 never changes the font.
        rawsub = homebench(1, 3).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            homebench(1, 3).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = homebench(1, 4).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            homebench(1, 4).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' Row 5 is the last bench row, so rows 0 to 5 are all tested, matching the six rows copied
        ' from Intro.
        rawsub = homebench(1, 5).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            homebench(1, 5).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' The bench grid is repainted once, after all six strike-out checks and the colours are in
        ' place.
        homebench.Refresh()
        ' The substitution label uses the team colours reversed, matching the selected-cell look.
        hsubstitutes.ForeColor = homename.BackColor
        hsubstitutes.BackColor = homename.ForeColor
        ' This maps Intro.subs indexes to limits: 0 gives 1, 1 gives 2, 2 gives 3, 3 gives 6 and 4
        ' gives 0. Any other index, including -1 for no selection, shows "Unlimited
        ' Substitutions".
        If Intro.subs.SelectedIndex = 2 Then
            ' The ElseIf chain tests index 2 first, but the indexes are distinct, so the order
            ' does not change the outcome. Each index matches exactly one branch.
            hsubstitutes.Text = "Substitutions remaining: 3"
        ElseIf Intro.subs.SelectedIndex = 0 Then
            hsubstitutes.Text = "Substitutions remaining: 1"
        ElseIf Intro.subs.SelectedIndex = 1 Then
            hsubstitutes.Text = "Substitutions remaining: 2"
        ElseIf Intro.subs.SelectedIndex = 3 Then
            hsubstitutes.Text = "Substitutions remaining: 6"
        ElseIf Intro.subs.SelectedIndex = 4 Then
            ' Index 4 gives "Substitutions remaining: 0", which differs from the final branch. It
            ' sets a limit of zero, while an unlisted index shows no limit at all.
            hsubstitutes.Text = "Substitutions remaining: 0"
        Else : hsubstitutes.Text = "Unlimited Substitutions"
        End If

        ' These two lines replace the vraw-based visitor colours set above. Every visitor grid
        ' cell, stat label and substitution label below copies from visitorname, so they all
        ' follow the Intro screen's colours.
        visitorname.BackColor = Intro.visitorname.BackColor
        visitorname.ForeColor = Intro.visitorname.ForeColor
        ' This is the visitor name that stays on screen. It replaces the vteamname text assigned
        ' earlier in this method.
        visitorname.Text = Intro.visitorname.Text
        Label11.Text = "TEAM STATS"
        ' Label11 takes the Intro-based visitor colour because this line comes after the
        ' recolouring. Moved above the two Intro assignments, it would get the vraw colour
        ' instead.
        Label11.ForeColor = visitorname.ForeColor
        Label11.Refresh()
        ' The visitor stat labels mirror the home ones. Only ForeColor is set, taken from
        ' visitorname, and their background and text are left untouched.
        vshotssb.ForeColor = visitorname.ForeColor
        vsogsb.ForeColor = visitorname.ForeColor
        vsavessb.ForeColor = visitorname.ForeColor
        vcornerssb.ForeColor = visitorname.ForeColor
        vfoulssb.ForeColor = visitorname.ForeColor
        vyellowsb.ForeColor = visitorname.ForeColor
        vredsb.ForeColor = visitorname.ForeColor
        Label12.ForeColor = visitorname.ForeColor

        ' The visitor grids get the same row height rules as the home grids, and these must also
        ' come before the rows are added.
        Visitorstarters.AllowUserToResizeRows = False
        Visitorstarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Visitorstarters.RowTemplate.Height = 14
        Visitorbench.AllowUserToResizeRows = False
        Visitorbench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' A row height of 14 is the same value used on the home grids, so all four grids share one
        ' row height.
        Visitorbench.RowTemplate.Height = 14
        ' The visitor line-up follows the same layout as the home one. Row 0 is always "GK" with
        ' an empty column 4, and outfield rows start column 4 at "0". Intro.visitorstarters must
        ' also hold 11 rows of at least 3 columns.
        row = New String() {"GK", Intro.visitorstarters(1, 0).Value, Intro.visitorstarters(2, 0).Value, "", ""}
        ' The reads go down the Intro grid row by row. A read of a missing row throws before this
        ' grid is complete, and the visitor rows already added stay in place.
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 1).Value, Intro.visitorstarters(1, 1).Value, Intro.visitorstarters(2, 1).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 2).Value, Intro.visitorstarters(1, 2).Value, Intro.visitorstarters(2, 2).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 3).Value, Intro.visitorstarters(1, 3).Value, Intro.visitorstarters(2, 3).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 4).Value, Intro.visitorstarters(1, 4).Value, Intro.visitorstarters(2, 4).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 5).Value, Intro.visitorstarters(1, 5).Value, Intro.visitorstarters(2, 5).Value, "", "0"}
        ' Visitor rows 1 to 10 copy columns 0 to 2 from the same row of Intro.visitorstarters.
        ' Column 3 starts empty and column 4 starts at "0", exactly as on the home outfield rows.
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 6).Value, Intro.visitorstarters(1, 6).Value, Intro.visitorstarters(2, 6).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 7).Value, Intro.visitorstarters(1, 7).Value, Intro.visitorstarters(2, 7).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 8).Value, Intro.visitorstarters(1, 8).Value, Intro.visitorstarters(2, 8).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 9).Value, Intro.visitorstarters(1, 9).Value, Intro.visitorstarters(2, 9).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        row = New String() {Intro.visitorstarters(0, 10).Value, Intro.visitorstarters(1, 10).Value, Intro.visitorstarters(2, 10).Value, "", "0"}
        Visitorstarters.Rows.Add(row)
        ' The visitor bench rows are added straight after the starters. Their row-height settings
        ' were already applied above, together with those of the starters grid. Bench rows 0 to 4
        ' start column 4 at "0".
        row = New String() {Intro.visitorbench(0, 0).Value, Intro.visitorbench(1, 0).Value, Intro.visitorbench(2, 0).Value, "", "0"}
        Visitorbench.Rows.Add(row)
        row = New String() {Intro.visitorbench(0, 1).Value, Intro.visitorbench(1, 1).Value, Intro.visitorbench(2, 1).Value, "", "0"}
        Visitorbench.Rows.Add(row)
        row = New String() {Intro.visitorbench(0, 2).Value, Intro.visitorbench(1, 2).Value, Intro.visitorbench(2, 2).Value, "", "0"}
        Visitorbench.Rows.Add(row)
        row = New String() {Intro.visitorbench(0, 3).Value, Intro.visitorbench(1, 3).Value, Intro.visitorbench(2, 3).Value, "", "0"}
        Visitorbench.Rows.Add(row)
        row = New String() {Intro.visitorbench(0, 4).Value, Intro.visitorbench(1, 4).Value, Intro.visitorbench(2, 4).Value, "", "0"}
        Visitorbench.Rows.Add(row)
        ' Bench row 5 ends with an empty column 4, matching the last row of the home bench.
        row = New String() {Intro.visitorbench(0, 5).Value, Intro.visitorbench(1, 5).Value, Intro.visitorbench(2, 5).Value, "", ""}
        Visitorbench.Rows.Add(row)

        ' The visitor cells are styled after their rows exist and after visitorname took the Intro
        ' colours. They cover columns 0 to 4 and rows 0 to 10, with selection colours inverted.
        Visitorstarters(0, 0).Style.BackColor = visitorname.BackColor
        ' Each visitor cell copies visitorname's colours as they stand now. These are the Intro
        ' screen's colours set above, not the vraw colours that Panel3 and Panel4 took.
        Visitorstarters(0, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(0, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(0, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(1, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(1, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(2, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(2, 10).Style.ForeColor = visitorname.ForeColor
        ' Columns 3 and 4 come last, from row 10 down, as in the home block. This completes the 55
        ' plain-colour cells of the visitor starters grid.
        Visitorstarters(4, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 10).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 10).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 9).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 9).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 8).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 8).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 7).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 7).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 6).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 6).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 5).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 5).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 4).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 4).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 3).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 3).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 2).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 2).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 1).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 1).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(4, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(4, 0).Style.ForeColor = visitorname.ForeColor
        Visitorstarters(3, 0).Style.BackColor = visitorname.BackColor
        Visitorstarters(3, 0).Style.ForeColor = visitorname.ForeColor
        ' The visitor starters' selection colours are inverted the same way, with
        ' SelectionBackColor taken from visitorname.ForeColor. The block covers the same 55 cells.
        Visitorstarters(0, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(0, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(0, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(1, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(1, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(2, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(2, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 10).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 10).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 9).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 9).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 8).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 8).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 7).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 7).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 6).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 6).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(3, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(3, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorstarters(4, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorstarters(4, 0).Style.SelectionForeColor = visitorname.BackColor

        ' The visitor bench is styled over columns 0 to 4 and rows 0 to 5, the same as the home
        ' bench.
        Visitorbench(0, 0).Style.BackColor = visitorname.BackColor
        ' The visitor bench has rows 0 to 5 and columns 0 to 4, which makes 30 cells. Each is set
        ' once here and once in the selection block that follows.
        Visitorbench(0, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(0, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(0, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(1, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(1, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(2, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(2, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 5).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 5).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 4).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 4).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 3).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 3).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 2).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 2).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 1).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 1).Style.BackColor = visitorname.BackColor
        Visitorbench(3, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(3, 0).Style.BackColor = visitorname.BackColor
        Visitorbench(4, 0).Style.ForeColor = visitorname.ForeColor
        Visitorbench(4, 0).Style.BackColor = visitorname.BackColor
        ' These are the inverted colours for a selected visitor bench cell. They complete the
        ' styling of all four grids.
        Visitorbench(0, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(0, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(0, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(1, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(1, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(2, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(2, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 5).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 5).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 4).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 4).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 3).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 3).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 2).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 2).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 1).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 1).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(3, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(3, 0).Style.SelectionBackColor = visitorname.ForeColor
        Visitorbench(4, 0).Style.SelectionForeColor = visitorname.BackColor
        Visitorbench(4, 0).Style.SelectionBackColor = visitorname.ForeColor
        ' This clears the selection that adding the first visitor rows created, for the same
        ' reason as on the home grids.
        Visitorbench.ClearSelection()
        Visitorstarters.ClearSelection()
        ' The visitor bench takes the same test as the home bench: a leading "-" strikes the name
        ' through.
        rawsub = Visitorbench(1, 0).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            ' As on the home bench, this constructor throws if the named font is not installed.
            ' Here that happens after every visitor cell has already been coloured.
            Visitorbench(1, 0).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = Visitorbench(1, 1).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            Visitorbench(1, 1).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = Visitorbench(1, 2).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            Visitorbench(1, 2).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = Visitorbench(1, 3).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            Visitorbench(1, 3).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        rawsub = Visitorbench(1, 4).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            Visitorbench(1, 4).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' Row 5 closes the check. A struck-through visitor name keeps the visitor cell colours,
        ' because only Font is assigned.
        rawsub = Visitorbench(1, 5).Value
        firstchar = Strings.Left(rawsub, 1)
        If firstchar = "-" Then
            Visitorbench(1, 5).Style.Font _
            = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        Else
        End If
        ' The visitor bench is repainted once, after all six rows have been checked.
        Visitorbench.Refresh()
        ' The visitor substitution label is inverted like the home one, using the Intro-based
        ' colours, so it matches the selected visitor cells.
        vsubstitutes.ForeColor = visitorname.BackColor
        vsubstitutes.BackColor = visitorname.ForeColor
        ' This uses the same index-to-limit mapping as the home label. Both labels read the single
        ' Intro.subs choice, so the two teams always start with equal limits.
        If Intro.subs.SelectedIndex = 2 Then
            vsubstitutes.Text = "Substitutions remaining: 3"
        ElseIf Intro.subs.SelectedIndex = 0 Then
            vsubstitutes.Text = "Substitutions remaining: 1"
        ElseIf Intro.subs.SelectedIndex = 1 Then
            vsubstitutes.Text = "Substitutions remaining: 2"
        ElseIf Intro.subs.SelectedIndex = 3 Then
            vsubstitutes.Text = "Substitutions remaining: 6"
        ElseIf Intro.subs.SelectedIndex = 4 Then
            ' The home and visitor chains test the same SelectedIndex. Changing one mapping
            ' without the other would give the two sides different limits.
            vsubstitutes.Text = "Substitutions remaining: 0"
        Else : vsubstitutes.Text = "Unlimited Substitutions"
        End If


        '-------------------------------

        vfouls = 0
        ' Together with vfouls on the line above, all fourteen match counters return to zero, two
        ' for each stat and one per team. Add any new per-match counter here, or it carries its
        ' value into the next match.
        hfouls = 0
        ' The counters are zeroed only after all grid and font setup. An exception above therefore
        ' leaves the previous counts in place.
        vyellows = 0
        hyellows = 0
        vreds = 0
        hreds = 0
        ' The counters are only set to zero here. The stat labels coloured above are not given
        ' these values, so what they show at load depends on their current text.
        vshots = 0
        hshots = 0
        vsog = 0
        hsog = 0
        vsaves = 0
        hsaves = 0
        vcorners = 0
        hcorners = 0


        '----------PLACE THE BALL-----------
        Dim RollValue As Integer = Dice.Next(1, 3)
        ' Dice.Next(1, 3) never returns 3, because Random.Next excludes its upper bound. RollValue
        ' is therefore 1 or 2 with even odds. A roll of 1 gives the visitors the ball and a roll
        ' of 2 gives it to the home side.
        If RollValue = 1 Then
            ' With a roll of 1, vpossession becomes 1 and vballinsecondhalf becomes 0. A roll of 2
            ' takes the Else branch, which sets vpossession to 0 and vballinsecondhalf to 1.
            vballinsecondhalf = 0
            vpossession = 1
        Else
            ' vballinsecondhalf is always set to the opposite of vpossession. Both branches must
            ' keep that pairing, so change the two flags together.
            vballinsecondhalf = 1
            vpossession = 0

        End If
        ' The next button is enabled only after the line-ups, colours, counters and kickoff side
        ' are all in place.
        NEXTBUTTON.Enabled = True
        ' Focus is called after Enabled is set, because a disabled control cannot take focus.
        ' Swapping the two lines would make the Focus call fail to take effect.
        NEXTBUTTON.Focus()

    End Sub

End Class
