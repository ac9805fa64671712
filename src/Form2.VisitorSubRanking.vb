Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ranks the five visitor bench rows into three lists of up to five names each, best rating
    ''' first: VDEF1-5 for defenders, VMID1-5 for midfielders and VFWD1-5 for forwards. Visitorbench
    ''' is indexed (column, row): column 0 holds the position code, column 1 the name and column 2
    ''' the rating. Rows are handled one at a time from 0 to 4, and each is inserted into lists
    ''' built only from the earlier rows. Row k can therefore reach at most slot k + 1, and each
    ''' block tests only the fill states possible at that point. Example: rows DEF A 70, M-D B 80,
    ''' MID C 65, FWD D 75, M-F E 75 give defenders B, A; midfielders B, E, C; forwards D, E. Every
    ''' other slot stays "-". E ties D at 75 and stays below it because D's row came first.
    ''' </summary>
    Sub vsubranking()

        ' These slots are declared outside this method, so they are reset to "-" on every call;
        ' otherwise names from an earlier ranking would remain. "-" is the empty marker
        ' throughout, and slots always fill from 1 downward with no gap. Once a slot reads "-",
        ' every slot after it does too, and the fill-state tests in the blocks below rely on that.
        VDEF1 = "-"
        ' A list ends with exactly as many names as there were valid bench rows mapped to it, and
        ' every slot past that count keeps the "-" written here. Slot 5 of a list is therefore
        ' filled only when all five rows are valid and map to that list, for example five rows
        ' coded DEF or M-D for defenders.
        VDEF2 = "-"
        VDEF3 = "-"
        VDEF4 = "-"
        VDEF5 = "-"
        ' Midfield is the only list fed by three codes (M-D, MID and M-F), while defenders and
        ' forwards take two each. A hybrid row is written into two lists, so one name can sit in
        ' VMID and in VDEF or VFWD at once, and each copy is ranked only against the rivals in its
        ' own list.
        VMID1 = "-"
        VMID2 = "-"
        VMID3 = "-"
        VMID4 = "-"
        VMID5 = "-"
        ' No single code maps to both defenders and forwards, so one row never puts its name into
        ' VDEF and VFWD together. If the same name shows up in both lists, two different bench
        ' rows carry it, and the name-based rating lookups further down can then read the other
        ' row's rating.
        VFWD1 = "-"
        VFWD2 = "-"
        VFWD3 = "-"
        VFWD4 = "-"
        ' Nothing below writes "-" back into a slot. A slot only receives a row's name, or during
        ' a shift the name from the slot above it, and that slot is always filled in the branches
        ' that shift, so "-" keeps marking the end of each list.
        VFWD5 = "-"

        '---------------------RANKING 0-----------------------
        '---------------------RANKING 0-----------------------
        If Strings.Left(Visitorbench(1, 0).Value, 1) <> "-" And Strings.Left(Visitorbench(1, 0).Value, 1) <> " " And Visitorbench(1, 0).Value <> "" Then
            ' Only rows whose name does not begin with "-" or a space reach this point, so no
            ' stored name can ever equal the "-" marker. A name padded with a leading space is
            ' treated as an empty row, as is an empty name. Codes map to lists this way: DEF and M-D
            ' to defenders; M-D, MID and M-F to midfielders; M-F and FWD to forwards. Any other
            ' code puts the row in no list. Row 0 always lands in slot 1, because every list is
            ' still empty.
            If Visitorbench(0, 0).Value = "DEF" Or Visitorbench(0, 0).Value = "M-D" Then
                ' Row 0's rating is not read in this block. It is first converted when a later
                ' block compares against row 0, either in the row 1 Else or in any And chain that
                ' names row 0. A rating on row 0 that CInt rejects therefore raises its exception
                ' in one of those later blocks.
                VDEF1 = Visitorbench(1, 0).Value
            End If
            ' These are separate Ifs rather than ElseIf, so a hybrid row is written to both of its
            ' lists in the same pass.
            If Visitorbench(0, 0).Value = "M-D" Or Visitorbench(0, 0).Value = "MID" Or Visitorbench(0, 0).Value = "M-F" Then
                ' For an M-D row 0, the same name now sits in VDEF1 and VMID1. The two copies move
                ' independently, so later rows can push the name down one list while it stays at
                ' the top of the other.
                VMID1 = Visitorbench(1, 0).Value
            End If
            If Visitorbench(0, 0).Value = "M-F" Or Visitorbench(0, 0).Value = "FWD" Then
                ' With the rows in the method summary, row 0 is DEF, so VFWD1 stays "-" here and
                ' the forward list gets its first name only when FWD row 3 arrives.
                VFWD1 = Visitorbench(1, 0).Value
            End If
        End If
        '---------------------RANKING 1-----------------------
        '---------------------RANKING 1-----------------------
        If Strings.Left(Visitorbench(1, 1).Value, 1) <> "-" And Strings.Left(Visitorbench(1, 1).Value, 1) <> " " And Visitorbench(1, 1).Value <> "" Then
            If Visitorbench(0, 1).Value = "DEF" Or Visitorbench(0, 1).Value = "M-D" Then
                ' VDEF1 is still "-" when row 0 was skipped or went only to other lists, and row 1
                ' then takes slot 1 without any rating being read. Example: row 0 FWD D 75 and row
                ' 1 DEF A 70 give VDEF1 = A and leave VDEF2 at "-".
                If VDEF1 = "-" Then
                    VDEF1 = Visitorbench(1, 1).Value
                Else
                    ' Slot 1 can only hold row 0 here, so row 1 is compared with row 0's rating
                    ' directly. The test is strictly greater, so on equal ratings the earlier
                    ' bench row stays ahead. Every comparison below uses the same rule, which
                    ' keeps tied players in bench order. CInt rounds halves to the nearest even
                    ' number, so "7.5" becomes 8 and "6.5" becomes 6 before the comparison.
                    If CInt(Visitorbench(2, 1).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' The current leader is copied down before slot 1 is overwritten; swapping
                        ' these two lines would lose row 0's name.
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 1).Value
                    Else
                        ' Example: row 0 DEF A 70 holds slot 1 and row 1 M-D B 80 arrives. 80 > 70
                        ' takes the branch above, and defenders read B, A, as in the summary. Had
                        ' B been rated 70, this Else would run and give A, B.
                        VDEF2 = Visitorbench(1, 1).Value
                    End If
                End If
            End If
            If Visitorbench(0, 1).Value = "M-D" Or Visitorbench(0, 1).Value = "MID" Or Visitorbench(0, 1).Value = "M-F" Then
                ' With the summary's rows, row 0 is DEF and never entered midfield, so VMID1 is
                ' "-" and B from M-D row 1 takes slot 1 here with no comparison.
                If VMID1 = "-" Then
                    VMID1 = Visitorbench(1, 1).Value
                Else
                    ' Row 0's rating is converted here only when this list already holds a name,
                    ' which requires row 0 to have joined midfield. A hybrid row carries one
                    ' rating in column 2 for every list it joins, so an M-D or M-F row is ranked
                    ' by the same number in both lists. Its slot can still differ, because each
                    ' list holds different rivals.
                    If CInt(Visitorbench(2, 1).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 1).Value
                    Else
                        ' Example: row 0 MID X 60 and row 1 M-F Y 60 tie, 60 > 60 fails, and Y
                        ' goes second here. Y also becomes VFWD1 in the forward block below,
                        ' because row 0 was not a forward and that list is still empty.
                        VMID2 = Visitorbench(1, 1).Value
                    End If
                End If
            End If
            If Visitorbench(0, 1).Value = "M-F" Or Visitorbench(0, 1).Value = "FWD" Then
                ' A non-empty VFWD1 at this point means row 0 was coded FWD or M-F, the only codes
                ' that reach the forward list.
                If VFWD1 = "-" Then
                    VFWD1 = Visitorbench(1, 1).Value
                Else
                    If CInt(Visitorbench(2, 1).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Example: row 0 FWD D 70 and row 1 M-F E 75. 75 > 70 moves D to slot 2
                        ' and puts E in slot 1, and E has also been placed in midfield above.
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 1).Value
                    Else
                        VFWD2 = Visitorbench(1, 1).Value
                    End If
                End If
            End If
        End If
        '---------------------RANKING 2-----------------------
        '---------------------RANKING 2-----------------------
        If Strings.Left(Visitorbench(1, 2).Value, 1) <> "-" And Strings.Left(Visitorbench(1, 2).Value, 1) <> " " And Visitorbench(1, 2).Value <> "" Then
            If Visitorbench(0, 2).Value = "DEF" Or Visitorbench(0, 2).Value = "M-D" Then
                ' The lists hold names only, so from here on a slot's rating is found by matching
                ' its name against column 1 of the earlier rows and reading that row's column 2.
                ' Rows that share a list need distinct names. With a duplicate, the rating comes
                ' from whichever row the chain tests first, which need not be the row that filled
                ' the slot.
                If VDEF1 = "-" And VDEF2 = "-" Then
                    ' Neither row 0 nor row 1 joined defenders, so row 2 takes slot 1 and its
                    ' rating is not read here.
                    VDEF1 = Visitorbench(1, 2).Value
                ElseIf VDEF2 = "-" And VDEF1 <> "-" Then
                    ' With one name stored, it came from row 0 or row 1. The Else below takes row
                    ' 1's rating without checking the name, which holds because no other row has
                    ' run yet.
                    If VDEF1 = Visitorbench(1, 0).Value Then
                        ' Example: row 0 DEF A 70, row 1 FWD, row 2 M-D B 80. Slot 1 holds A,
                        ' which matches row 0's name, and 80 > 70 gives B, A. A rating of 70 or
                        ' less for B gives A, B through the Else.
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 2).Value
                        Else
                            VDEF2 = Visitorbench(1, 2).Value
                        End If
                    Else
                        ' Reached when slot 1 was filled by row 1 because row 0 was skipped or not
                        ' a defender. Example: row 0 MID, row 1 DEF A 70, row 2 DEF B 65. 65 > 70
                        ' fails and B goes to slot 2, giving A, B.
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 2).Value
                        Else
                            VDEF2 = Visitorbench(1, 2).Value
                        End If
                    End If
                ElseIf VDEF1 <> "-" And VDEF2 <> "-" Then
                    ' Both slots are full, so row 2 is tried above slot 1, then above slot 2, and
                    ' goes to slot 3 only when neither test passes. Each test pairs a name match
                    ' with a rating comparison. And in Visual Basic evaluates both sides, so both
                    ' CInt calls run for every ElseIf reached, even when the names differ. Column
                    ' 2 must therefore hold a value CInt can convert on every row named in the
                    ' chain, including a row whose name was skipped as empty. A blank or
                    ' non-numeric rating there throws InvalidCastException, and one outside the
                    ' Integer range throws OverflowException.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Shifts always run bottom-up, so each name is copied into the slot below
                        ' before its own slot is reused.
                        VDEF3 = VDEF2
                        ' Example: row 0 DEF A 90 and row 1 DEF B 80 leave A, B. Row 2 DEF C 95
                        ' passes this first test, since slot 1 holds row 0's name and 95 > 90, and
                        ' the shift gives C, A, B.
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 2).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        ' Slot 1 holds row 1 when row 1 outrated row 0. Example: row 0 A 70 and
                        ' row 1 B 80 leave B, A. Row 2 C 90 fails the first test because slot 1 is
                        ' not A, then passes here with 90 > 80, giving C, B, A.
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 2).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        ' Slot 2 holds row 1 when row 0 led. Example: A 90 and B 80 leave A, B.
                        ' Row 2 C 85 fails both slot 1 tests (85 > 90 is false, and slot 1 is not
                        ' B), then 85 > 80 here gives A, C, B.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 2).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Example: A 70 and B 80 leave B, A. Row 2 C 75 fails slot 1 (75 > 80 is
                        ' false) and the row 1 test for slot 2 (slot 2 holds A), then 75 > 70 here
                        ' gives B, C, A.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 2).Value
                    Else
                        ' Row 2 is not strictly above either stored name, so it goes last.
                        VDEF3 = Visitorbench(1, 2).Value
                    End If
                End If
            End If
            ' Same three fill states as the defender block, applied to midfield; M-D, MID and M-F
            ' rows all arrive here.
            If Visitorbench(0, 2).Value = "MID" Or Visitorbench(0, 2).Value = "M-D" Or Visitorbench(0, 2).Value = "M-F" Then
                ' With the summary's rows, DEF row 0 never joins midfield while M-D row 1 B 80
                ' does. Midfield therefore holds one name when MID row C 65 arrives, and the
                ' second branch below runs.
                If VMID1 = "-" And VMID2 = "-" Then
                    VMID1 = Visitorbench(1, 2).Value
                ElseIf VMID2 = "-" And VMID1 <> "-" Then
                    ' This needs slot 1 to carry row 0's name. In the summary, slot 1 is B from
                    ' row 1, so the test fails and the Else compares with row 1 instead.
                    If VMID1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 2).Value
                        Else
                            VMID2 = Visitorbench(1, 2).Value
                        End If
                    Else
                        ' Summary trace: C's 65 > B's 80 is false, so C becomes VMID2 and midfield
                        ' reads B, C after row 2.
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 2).Value
                        Else
                            VMID2 = Visitorbench(1, 2).Value
                        End If
                    End If
                ElseIf VMID1 <> "-" And VMID2 <> "-" Then
                    ' Example with hybrids: row 0 M-D X 60 and row 1 M-F Y 90 leave Y, X. Row 2
                    ' MID Z 70 fails both slot 1 tests (slot 1 is not X, and 70 > 90 is false) and
                    ' the row 1 test for slot 2 (slot 2 is X). It then passes the row 0 test with
                    ' 70 > 60, giving Y, Z, X.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 2).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 2).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 2).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 2).Value
                    Else
                        ' Example: Y 90 and X 60 are stored and Z 50 arrives. Every test fails, so
                        ' Z is appended in slot 3 and the two stored names keep their places.
                        VMID3 = Visitorbench(1, 2).Value
                    End If
                End If
            End If
            ' Only FWD and M-F rows count as forwards, so an M-D row never enters this list.
            If Visitorbench(0, 2).Value = "FWD" Or Visitorbench(0, 2).Value = "M-F" Then
                ' With the summary's rows, none of rows 0 to 2 is FWD or M-F, so the forward list
                ' is still empty when row 3 arrives. MID row 2 does not enter this block at all.
                If VFWD1 = "-" And VFWD2 = "-" Then
                    VFWD1 = Visitorbench(1, 2).Value
                ElseIf VFWD2 = "-" And VFWD1 <> "-" Then
                    ' Slot 1 can match row 0 only if row 0 was coded FWD or M-F. Otherwise the
                    ' Else treats row 1 as the forward that filled it.
                    If VFWD1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 2).Value
                        Else
                            VFWD2 = Visitorbench(1, 2).Value
                        End If
                    Else
                        ' Example: row 0 DEF, row 1 FWD P 50, row 2 M-F Q 55. Slot 1 is P from row
                        ' 1, and 55 > 50 gives Q, P, the state used in the row 3 forward example
                        ' further down.
                        If CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 2).Value
                        Else
                            VFWD2 = Visitorbench(1, 2).Value
                        End If
                    End If
                ElseIf VFWD1 <> "-" And VFWD2 <> "-" Then
                    ' Two stored forwards here means rows 0 and 1 both joined this list, so the
                    ' four tests pair each of those rows with each slot. With distinct names, only
                    ' one test per slot can match on the name.
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 2).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 2).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 2).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 2).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 2).Value
                    Else
                        ' A rating at or below both stored forwards ends here, so row 2 is placed
                        ' after every earlier row it ties with.
                        VFWD3 = Visitorbench(1, 2).Value
                    End If
                End If
            End If
        End If
        '---------------------RANKING 3-----------------------
        '---------------------RANKING 3-----------------------
        If Strings.Left(Visitorbench(1, 3).Value, 1) <> "-" And Strings.Left(Visitorbench(1, 3).Value, 1) <> " " And Visitorbench(1, 3).Value <> "" Then
            ' With the summary's rows, FWD row 3 skips this block, and M-F row 4 skips the row 4
            ' defender block too. That is why defenders end with only B, A.
            If Visitorbench(0, 3).Value = "DEF" Or Visitorbench(0, 3).Value = "M-D" Then
                ' Because slots fill without gaps, the extra "-" checks on later slots do not
                ' change which branch runs; they only spell out each fill state.
                If VDEF1 = "-" And VDEF2 = "-" And VDEF3 = "-" Then
                    ' No earlier row joined defenders, so row 3 takes slot 1 without its rating
                    ' being read.
                    VDEF1 = Visitorbench(1, 3).Value
                ElseIf VDEF2 = "-" And VDEF1 <> "-" And VDEF3 = "-" Then
                    ' One name stored means it came from row 0, 1 or 2, and each case reads the
                    ' rating of its own source row.
                    If VDEF1 = Visitorbench(1, 0).Value Then
                        ' Example: row 0 DEF A 70, rows 1 and 2 in other lists, row 3 DEF B 70. 70
                        ' > 70 fails and B follows A.
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 3).Value
                        Else
                            VDEF2 = Visitorbench(1, 3).Value
                        End If
                    ElseIf VDEF1 = Visitorbench(1, 1).Value Then
                        ' Slot 1 matches row 1 only when rows 0 and 2 stayed out of defenders,
                        ' since either one joining would make this a two-name state.
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 3).Value
                        Else
                            VDEF2 = Visitorbench(1, 3).Value
                        End If
                    Else
                        ' Neither row 0 nor row 1 matched, so slot 1 is taken to hold row 2.
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                            ' Example: rows 0 and 1 in other lists, row 2 DEF C 60, row 3 DEF D
                            ' 61. 61 > 60 gives D, C.
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 3).Value
                        Else
                            VDEF2 = Visitorbench(1, 3).Value
                        End If
                    End If
                ElseIf VDEF1 <> "-" And VDEF2 <> "-" And VDEF3 = "-" Then
                    ' Two names stored, so row 3 can end in slot 1, 2 or 3.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Two names means exactly two of rows 0 to 2 joined defenders, in any
                        ' pairing, so each slot is tested against all three rows. Example: row 0
                        ' DEF A 80 and row 2 DEF C 60 leave A, C. Row 3 DEF D 90 passes this first
                        ' test with 90 > 80, giving D, A, C.
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        ' Example: row 0 DEF A 80, row 1 MID, row 2 DEF C 60 leave A, C. Row 3 DEF
                        ' D 70 fails the slot 1 tests (70 > 80 is false for A) and fails the row 1
                        ' and row 0 tests for slot 2 on the name. It then passes here with 70 >
                        ' 60, giving A, D, C.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    Else
                        ' Example: A 80 and C 60 are stored and D 50 arrives. No test passes and D
                        ' fills slot 3.
                        VDEF3 = Visitorbench(1, 3).Value
                    End If
                ElseIf VDEF1 <> "-" And VDEF2 <> "-" And VDEF3 <> "-" Then
                    ' Three names stored, the most rows 0 to 2 can supply, so row 3 can land
                    ' anywhere from slot 1 to slot 4. Slot 1 is checked against rows 0, 1, 2,
                    ' while slots 2 and 3 are checked in the order 1, 0, 2; that order decides
                    ' which row's rating is used when names repeat.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        ' Example: rows 0 to 2 DEF A 60, B 70, C 80 rank as C, B, A. Row 3 DEF D
                        ' 85 fails the row 0 and row 1 tests on the name, then 85 > 80 here shifts
                        ' all three down, giving D, C, B, A.
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    ElseIf VDEF2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 3).Value
                    ElseIf VDEF3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 3).Value
                    ElseIf VDEF3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Continuing that example, a row 3 D 65 instead fails every slot 1 and
                        ' slot 2 test (65 > 80 and 65 > 70 are false) and fails the row 1 test for
                        ' slot 3 on the name. It then passes here with 65 > 60, giving C, B, D, A.
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 3).Value
                    ElseIf VDEF3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 3).Value
                    Else
                        ' Row 3 is not strictly above any of the three, so it becomes slot 4.
                        VDEF4 = Visitorbench(1, 3).Value
                    End If
                End If
            End If
            ' Midfield version of the row 3 insertion, with the same four fill states.
            If Visitorbench(0, 3).Value = "MID" Or Visitorbench(0, 3).Value = "M-D" Or Visitorbench(0, 3).Value = "M-F" Then
                ' With the summary's rows, FWD row 3 skips midfield, which stays B, C until row 4.
                If VMID1 = "-" And VMID2 = "-" And VMID3 = "-" Then
                    VMID1 = Visitorbench(1, 3).Value
                ElseIf VMID2 = "-" And VMID1 <> "-" And VMID3 = "-" Then
                    If VMID1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 3).Value
                        Else
                            VMID2 = Visitorbench(1, 3).Value
                        End If
                    ElseIf VMID1 = Visitorbench(1, 1).Value Then
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 3).Value
                        Else
                            VMID2 = Visitorbench(1, 3).Value
                        End If
                    Else
                        ' Example: rows 0 and 1 outside midfield, row 2 M-F Q 55, row 3 MID R 55.
                        ' 55 > 55 fails and R follows Q.
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 3).Value
                        Else
                            VMID2 = Visitorbench(1, 3).Value
                        End If
                    End If
                ElseIf VMID1 <> "-" And VMID2 <> "-" And VMID3 = "-" Then
                    ' The one-name branch above uses nested Ifs and converts only row 3's rating
                    ' and the one it compares with. This And chain converts row 3's rating
                    ' together with the named row's rating for every test it reaches. A blank
                    ' rating on a row that never joined midfield can therefore fail here but not
                    ' there.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    Else
                        VMID3 = Visitorbench(1, 3).Value
                    End If
                ElseIf VMID1 <> "-" And VMID2 <> "-" And VMID3 <> "-" Then
                    ' A row whose code maps to no list is still named in these tests. Its name
                    ' never matches a stored midfielder unless another row shares it, but its
                    ' rating is converted whenever its test is reached. Such a row therefore needs
                    ' a rating CInt accepts once this chain runs past it.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    ElseIf VMID2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 3).Value
                    ElseIf VMID3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 3).Value
                    ElseIf VMID3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 3).Value
                    ElseIf VMID3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 3).Value
                    Else
                        VMID4 = Visitorbench(1, 3).Value
                    End If
                End If
            End If
            ' Forward version of the row 3 insertion, with the same four fill states.
            If Visitorbench(0, 3).Value = "FWD" Or Visitorbench(0, 3).Value = "M-F" Then
                If VFWD1 = "-" And VFWD2 = "-" And VFWD3 = "-" Then
                    ' Summary trace: rows 0 to 2 are DEF, M-D and MID, none of them forwards, so D
                    ' from row 3 arrives at an empty list and takes slot 1 here.
                    VFWD1 = Visitorbench(1, 3).Value
                ElseIf VFWD2 = "-" And VFWD1 <> "-" And VFWD3 = "-" Then
                    If VFWD1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 3).Value
                        Else
                            VFWD2 = Visitorbench(1, 3).Value
                        End If
                    ElseIf VFWD1 = Visitorbench(1, 1).Value Then
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 3).Value
                        Else
                            VFWD2 = Visitorbench(1, 3).Value
                        End If
                    Else
                        If CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 3).Value
                        Else
                            VFWD2 = Visitorbench(1, 3).Value
                        End If
                    End If
                ElseIf VFWD1 <> "-" And VFWD2 <> "-" And VFWD3 = "-" Then
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        ' Example: row 1 FWD P 50 and row 2 M-F Q 55 leave Q, P. Row 3 FWD R 52
                        ' fails the slot 1 tests (slot 1 is row 2's Q, and 52 > 55 is false). It
                        ' then passes here, since slot 2 is P from row 1 and 52 > 50, giving Q, R,
                        ' P.
                        VFWD2 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 3).Value
                    Else
                        VFWD3 = Visitorbench(1, 3).Value
                    End If
                    '---------------------RANKING 4-----------------------
                    '---------------------RANKING 4-----------------------
                ElseIf VFWD1 <> "-" And VFWD2 <> "-" And VFWD3 <> "-" Then
                    ' This is still the row 3 forward block, handling a list that already holds
                    ' three forwards; bench row 4 starts at the next outer If.
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 3).Value
                    ElseIf VFWD2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 3).Value
                    ElseIf VFWD3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 3).Value
                    ElseIf VFWD3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 3).Value
                    ElseIf VFWD3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 3).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 3).Value
                    Else
                        ' Example: forwards C 80, B 70, A 60 from rows 2, 1 and 0, and row 3 D 60.
                        ' 60 > 60 fails against A, every other test fails too, and D takes slot 4
                        ' below A.
                        VFWD4 = Visitorbench(1, 3).Value
                    End If
                End If
            End If
        End If
        '---------------------RANKING 4-----------------------
        '---------------------RANKING 4-----------------------
        '---------------------RANKING 4-----------------------
        If Strings.Left(Visitorbench(1, 4).Value, 1) <> "-" And Strings.Left(Visitorbench(1, 4).Value, 1) <> " " And Visitorbench(1, 4).Value <> "" Then
            ' Row 4 is the last bench row and the only one that can fill slot 5 of any list.
            If Visitorbench(0, 4).Value = "DEF" Or Visitorbench(0, 4).Value = "M-D" Then
                ' All four earlier slots empty means no earlier row joined this list, so row 4
                ' takes the top.
                If VDEF1 = "-" And VDEF2 = "-" And VDEF3 = "-" And VDEF4 = "-" Then
                    VDEF1 = Visitorbench(1, 4).Value
                ElseIf VDEF2 = "-" And VDEF1 <> "-" And VDEF3 = "-" And VDEF4 = "-" Then
                    ' With one name stored, it may come from any of rows 0 to 3, and each case
                    ' compares against its own row.
                    If VDEF1 = Visitorbench(1, 0).Value Then
                        ' Example: row 0 DEF A 70 is the only earlier defender and row 4 M-D E 70
                        ' arrives. 70 > 70 fails and E goes second.
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 4).Value
                        Else
                            VDEF2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VDEF1 = Visitorbench(1, 1).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 4).Value
                        Else
                            VDEF2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VDEF1 = Visitorbench(1, 2).Value Then
                        ' Slot 1 from row 2 means rows 0, 1 and 3 all stayed out of this list, and
                        ' row 4 is then ranked against row 2's rating alone.
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 4).Value
                        Else
                            VDEF2 = Visitorbench(1, 4).Value
                        End If
                    Else
                        ' Rows 0, 1 and 2 did not match, so slot 1 is taken to hold row 3.
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                            ' Example: row 3 DEF D 75 is the only earlier defender and row 4 DEF E
                            ' 76 arrives. 76 > 75 gives E, D.
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench(1, 4).Value
                        Else
                            VDEF2 = Visitorbench(1, 4).Value
                        End If
                    End If
                ElseIf VDEF1 <> "-" And VDEF2 <> "-" And VDEF3 = "-" Then
                    ' Slot 4 is not tested here because slot 3 being "-" already implies it.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        ' The row 4 block adds tests of row 3 over the row 3 block, because row 3
                        ' can now be a stored name. Each slot's chain gains one test for it,
                        ' starting with this slot 1 test.
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        ' Example: row 1 DEF A 80 and row 3 DEF B 60 give A, B. Row 4 DEF C 65
                        ' fails slot 1 (65 > 80 is false) and fails the row 1, 0 and 2 tests for
                        ' slot 2 on the name. It then passes here with 65 > 60, giving A, C, B.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    Else
                        VDEF3 = Visitorbench(1, 4).Value
                    End If
                ElseIf VDEF1 <> "-" And VDEF2 <> "-" And VDEF3 <> "-" And VDEF4 = "-" Then
                    ' Three names stored, so row 4 can take any slot from 1 to 4.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        ' Example: row 0 DEF A 60, row 1 FWD, row 2 DEF C 80 and row 3 DEF D 65
                        ' leave C, D, A. Row 4 DEF E 70 fails slot 1 (70 > 80 is false) and fails
                        ' the row 1, 0 and 2 tests for slot 2 on the name. It then passes here
                        ' with 70 > 65, giving C, E, D, A.
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    Else
                        VDEF4 = Visitorbench(1, 4).Value
                    End If
                    '---------------------RANKING 5-----------------------
                    '---------------------RANKING 5-----------------------
                Else
                    ' This plain Else covers four stored names, the only state left once rows 0 to
                    ' 3 all joined this list. Row 4 can be placed in any of the five slots, and
                    ' each name below it moves down one.
                    If VDEF1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        ' Example: rows 0 to 3 DEF A 60, B 70, C 80, D 65 rank C, B, D, A. Row 4
                        ' DEF E 90 fails the row 0 and row 1 tests on the name, then passes here
                        ' because C is row 2 and 90 > 80, giving E, C, B, D, A.
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench(1, 4).Value
                    ElseIf VDEF4 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench(1, 4).Value
                    ElseIf VDEF4 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        ' Continuing that example, a row 4 E 62 fails every test for slots 1 to 3,
                        ' since 62 is not above 80, 70 or 65. It also fails the row 1 test for
                        ' slot 4 on the name, then passes here since slot 4 is A from row 0 and 62
                        ' > 60, giving C, B, D, E, A.
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench(1, 4).Value
                    ElseIf VDEF4 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench(1, 4).Value
                    ElseIf VDEF4 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        ' Reaching the Else below takes all sixteen tests, each converting row 4's
                        ' rating and one earlier row's. Along that path, row 4's column 2 is
                        ' converted sixteen times and each earlier row's four times.
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench(1, 4).Value
                    Else
                        ' Row 4 is not strictly above any of the four, so it fills the last slot.
                        VDEF5 = Visitorbench(1, 4).Value
                    End If
                End If
            End If
            ' Midfield version of the row 4 insertion, including the Else for four stored names.
            If Visitorbench(0, 4).Value = "MID" Or Visitorbench(0, 4).Value = "M-D" Or Visitorbench(0, 4).Value = "M-F" Then
                If VMID1 = "-" And VMID2 = "-" And VMID3 = "-" And VMID4 = "-" Then
                    VMID1 = Visitorbench(1, 4).Value
                ElseIf VMID2 = "-" And VMID1 <> "-" And VMID3 = "-" And VMID4 = "-" Then
                    If VMID1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 4).Value
                        Else
                            VMID2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VMID1 = Visitorbench(1, 1).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 4).Value
                        Else
                            VMID2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VMID1 = Visitorbench(1, 2).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 4).Value
                        Else
                            VMID2 = Visitorbench(1, 4).Value
                        End If
                    Else
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench(1, 4).Value
                        Else
                            VMID2 = Visitorbench(1, 4).Value
                        End If
                    End If
                ElseIf VMID1 <> "-" And VMID2 <> "-" And VMID3 = "-" Then
                    ' Summary trace: midfield holds B (row 1, 80) and C (row 2, 65) when M-F row E
                    ' 75 arrives. The row 0 test fails on the name and the row 1 test fails with
                    ' 75 > 80. The row 2 and row 3 tests fail because slot 1 is B.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        ' Summary trace, continued: the row 1 and row 0 tests for slot 2 fail on
                        ' the name, since slot 2 is C. This row 2 test then passes with 75 > 65,
                        ' so C moves to slot 3 and midfield ends B, E, C.
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    Else
                        VMID3 = Visitorbench(1, 4).Value
                    End If
                ElseIf VMID1 <> "-" And VMID2 <> "-" And VMID3 <> "-" And VMID4 = "-" Then
                    ' Three stored midfielders means three of rows 0 to 3 joined midfield, so one
                    ' of those rows is absent from the list. Its name tests in this chain never
                    ' match, though its rating is still converted when they are reached.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    Else
                        ' Example: midfielders rated 80, 70 and 65, and row 4 rated 65. The tie
                        ' with the slot 3 name fails its test, so row 4 is appended in slot 4.
                        VMID4 = Visitorbench(1, 4).Value
                    End If
                    '---------------------RANKING 5-----------------------
                    '---------------------RANKING 5-----------------------
                Else
                    ' Four stored midfielders means rows 0 to 3 all carried M-D, MID or M-F. With
                    ' row 4 also a midfield code, this Else is the only path that can fill VMID5.
                    If VMID1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench(1, 4).Value
                    ElseIf VMID4 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench(1, 4).Value
                    ElseIf VMID4 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench(1, 4).Value
                    ElseIf VMID4 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench(1, 4).Value
                    ElseIf VMID4 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench(1, 4).Value
                    Else
                        ' A row 4 whose rating ties or trails every stored midfielder lands here,
                        ' after all four earlier names.
                        VMID5 = Visitorbench(1, 4).Value
                    End If
                End If
            End If
            ' Forward version of the row 4 insertion, including the Else for four stored names.
            If Visitorbench(0, 4).Value = "FWD" Or Visitorbench(0, 4).Value = "M-F" Then
                If VFWD1 = "-" And VFWD2 = "-" And VFWD3 = "-" And VFWD4 = "-" Then
                    ' Reached only when none of rows 0 to 3 was a forward. In the summary, D from
                    ' row 3 is already stored, so this branch does not run for E.
                    VFWD1 = Visitorbench(1, 4).Value
                ElseIf VFWD2 = "-" And VFWD1 <> "-" And VFWD3 = "-" And VFWD4 = "-" Then
                    If VFWD1 = Visitorbench(1, 0).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 4).Value
                        Else
                            VFWD2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VFWD1 = Visitorbench(1, 1).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 4).Value
                        Else
                            VFWD2 = Visitorbench(1, 4).Value
                        End If
                    ElseIf VFWD1 = Visitorbench(1, 2).Value Then
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 4).Value
                        Else
                            VFWD2 = Visitorbench(1, 4).Value
                        End If
                    Else
                        ' Summary trace: forwards hold only D from row 3, and the name tests for
                        ' rows 0 to 2 fail, so E's 75 is compared with D's 75. 75 > 75 is false,
                        ' so E goes to slot 2, leaving forwards D, E and slots 3 to 5 at "-".
                        If CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench(1, 4).Value
                        Else
                            VFWD2 = Visitorbench(1, 4).Value
                        End If
                    End If
                ElseIf VFWD1 <> "-" And VFWD2 <> "-" And VFWD3 = "-" Then
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    Else
                        ' Example: forwards D 75 from row 2 and E 70 from row 3. Row 4 F 70 fails
                        ' every test, including 70 > 70 against E, and takes slot 3.
                        VFWD3 = Visitorbench(1, 4).Value
                    End If
                ElseIf VFWD1 <> "-" And VFWD2 <> "-" And VFWD3 <> "-" And VFWD4 = "-" Then
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    Else
                        ' Example: forwards C 80, B 70, A 60 and row 4 F 55. All twelve tests fail
                        ' and F takes slot 4.
                        VFWD4 = Visitorbench(1, 4).Value
                    End If
                    '---------------------RANKING 5-----------------------
                    '---------------------RANKING 5-----------------------
                Else
                    ' Four stored forwards; row 4 is placed in slot 1 to 5 and the names below it
                    ' shift down.
                    If VFWD1 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD1 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD2 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD3 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench(1, 4).Value
                    ElseIf VFWD4 = Visitorbench(1, 1).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 1).Value) Then
                        ' Example: rows 0 to 3 FWD W 80, X 60, Y 70, Z 65 rank W, Y, Z, X. Row 4
                        ' FWD V 62 fails every test for slots 1 to 3, then passes this first slot
                        ' 4 test, since X is row 1 and 62 > 60, giving W, Y, Z, V, X.
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench(1, 4).Value
                    ElseIf VFWD4 = Visitorbench(1, 0).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 0).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench(1, 4).Value
                    ElseIf VFWD4 = Visitorbench(1, 2).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 2).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench(1, 4).Value
                    ElseIf VFWD4 = Visitorbench(1, 3).Value And CInt(Visitorbench(2, 4).Value) > CInt(Visitorbench(2, 3).Value) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench(1, 4).Value
                    Else
                        ' Row 4 is not strictly above any stored forward, so it becomes slot 5.
                        VFWD5 = Visitorbench(1, 4).Value
                    End If
                End If
            End If
        End If

    End Sub

End Class
