Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds three ordered substitute lists (HDEF1-5, HMID1-5, HFWD1-5) from the five home bench
    ''' rows. Each row is read from homebench(column, row): column 0 is the position code, column 1
    ''' the player name and column 2 the rating. Rows are handled in order 0 to 4, and each
    ''' qualifying row is inserted into an already sorted list, so the lists stay in descending
    ''' rating order after every row.
    ''' </summary>
    Sub hsubranking()

        ' Every slot is reset to "-" first. The fields live outside this method and keep their
        ' values between calls, and every later step reads "-" as the empty-slot marker when it
        ' counts how many slots are filled. Without the reset, names from the previous bench would
        ' stay in the lists and throw off that count.
        HDEF1 = "-"
        ' Example of what the reset prevents: if HDEF2 still held a name from an earlier call
        ' while HDEF1 was "-", row 2's defence block would find neither an empty list nor a
        ' one-name or two-name list, and it would write nothing, so a qualifying defender would
        ' silently drop out of the ranking.
        HDEF2 = "-"
        HDEF3 = "-"
        HDEF4 = "-"
        HDEF5 = "-"
        ' hautosub takes HMID1 for every starter coded neither "DEF" nor "FWD". When HMID1 is "-"
        ' it finds no bench row, so with no midfield player on the bench those starters are never
        ' offered a change.
        HMID1 = "-"
        HMID2 = "-"
        HMID3 = "-"
        HMID4 = "-"
        HMID5 = "-"
        ' HFWD1 is the only attack slot hautosub reads, for "FWD" starters. A "-" here makes its
        ' bench search fail, so those starters are left alone.
        HFWD1 = "-"
        HFWD2 = "-"
        HFWD3 = "-"
        HFWD4 = "-"
        ' The bottom slot of each list is filled only when five rows qualify for that list. On a
        ' smaller bench it keeps this reset value.
        HFWD5 = "-"

        ' A row takes part only if its name is not empty and does not start with "-" or a space.
        ' This is also why no real entry can be confused with the "-" empty-slot marker.
        If Strings.Left(homebench(1, 0).Value, 1) <> "-" And Strings.Left(homebench(1, 0).Value, 1) <> " " And homebench(1, 0).Value <> "" Then
            ' The first qualifying row needs no comparison because every list is still empty.
            ' "M-D" counts as both defence and midfield, so one player can fill a slot in two
            ' lists.
            If homebench(0, 0).Value = "DEF" Or homebench(0, 0).Value = "M-D" Then
                ' Only the name is stored and the list never holds ratings. Every later comparison
                ' therefore has to find which bench row this name came from and read column 2 of
                ' that row again.
                HDEF1 = homebench(1, 0).Value
            End If
            ' "MID" and both dual codes "M-D" and "M-F" qualify for the midfield list. The
            ' position codes must match these strings exactly.
            If homebench(0, 0).Value = "M-D" Or homebench(0, 0).Value = "MID" Or homebench(0, 0).Value = "M-F" Then
                ' The three position tests are separate If blocks, not an ElseIf chain. An "M-D"
                ' row 0 therefore sets HDEF1 above and HMID1 here, and the same name leads two
                ' lists.
                HMID1 = homebench(1, 0).Value
            End If
            ' "M-F" counts as both midfield and attack, so the same name can appear in HMID1 and
            ' HFWD1.
            If homebench(0, 0).Value = "M-F" Or homebench(0, 0).Value = "FWD" Then
                ' A row 0 coded "MID" sets only HMID1, so HDEF1 and HFWD1 stay "-". Rows 1 to 4
                ' then treat those lists as empty and place the first match there with no rating
                ' check.
                HFWD1 = homebench(1, 0).Value
            End If
        End If


        ' Row 1 can only meet a list holding zero or one name, and that name can only come from
        ' row 0.
        If Strings.Left(homebench(1, 1).Value, 1) <> "-" And Strings.Left(homebench(1, 1).Value, 1) <> " " And homebench(1, 1).Value <> "" Then
            ' Each of the three list blocks for row 1 runs whatever the others did. An "M-D" row 1
            ' goes through this defence block and then the midfield block below, with a separate
            ' comparison in each.
            If homebench(0, 1).Value = "DEF" Or homebench(0, 1).Value = "M-D" Then
                ' An empty slot 1 here means row 0 did not qualify for this list, or its name was
                ' skipped. Row 1 then goes to the top without any rating check.
                If HDEF1 = "-" Then
                    ' Example: row 0 is "FWD" rated 80 and row 1 is "DEF" rated 50. Row 1 becomes
                    ' HDEF1, and the 80 is never compared, because a forward never enters the
                    ' defence list.
                    HDEF1 = homebench(1, 1).Value
                Else
                    ' Slot 1 can only hold row 0, so row 0's rating is the one to beat. The test
                    ' is a strict ">", so on equal ratings (for example 70 and 70) row 0 keeps
                    ' slot 1 and row 1 goes to slot 2. Each rating cell must hold something CInt
                    ' can convert.
                    If CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                        ' The old top name is copied down before slot 1 is overwritten. Swapping
                        ' these two lines would leave row 1's name in both slots and lose row 0.
                        ' Example: row 0 DEF 60 and row 1 DEF 72 give HDEF1 = row 1 and HDEF2 =
                        ' row 0.
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 1).Value
                    Else
                        ' Reached on a tie or a lower rating. Example: row 0 DEF 70 and row 1 M-D
                        ' 70 leave row 0 in slot 1 and row 1 in slot 2. Every later insertion also
                        ' needs a strict win, so equal ratings always keep bench row order.
                        HDEF2 = homebench(1, 1).Value
                    End If

                End If
            End If
            ' The midfield list follows the same rule as defence, and its state is independent. An
            ' "M-D" row already placed in HDEF is compared again here against the midfield
            ' occupants only.
            If homebench(0, 1).Value = "M-D" Or homebench(0, 1).Value = "MID" Or homebench(0, 1).Value = "M-F" Then
                ' As in defence, an empty HMID1 here means row 0 was not a midfield code. Row 1
                ' then takes the top slot with its rating unread.
                If HMID1 = "-" Then
                    HMID1 = homebench(1, 1).Value
                Else
                    ' A filled HMID1 can only hold row 0 at this point, so row 0's cell is the
                    ' right one to read. CInt rounds, so a rating cell of "70.4" becomes 70 and
                    ' ties with a plain "70".
                    If CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                        HMID2 = HMID1
                        HMID1 = homebench(1, 1).Value
                    Else
                        ' On a tie or lower rating row 1 is appended. If rows 0 and 1 are both
                        ' "M-D", this block and the defence block compare the same two ratings, so
                        ' HDEF and HMID end in the same order.
                        HMID2 = homebench(1, 1).Value
                    End If

                End If
            End If
            ' The attack list is handled the same way. Only "M-F" and "FWD" enter it.
            If homebench(0, 1).Value = "M-F" Or homebench(0, 1).Value = "FWD" Then
                ' Only "M-F" and "FWD" reach this block. An "M-F" row 1 has already been placed in
                ' the midfield list above, and it is placed here too.
                If HFWD1 = "-" Then
                    HFWD1 = homebench(1, 1).Value
                Else
                    ' Example: row 0 M-F 68 and row 1 FWD 68. The strict test fails, so row 0
                    ' stays in HFWD1 and hautosub would offer row 0 to forward starters.
                    If CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 1).Value
                    Else
                        HFWD2 = homebench(1, 1).Value
                    End If

                End If
            End If

        End If

        ' From row 2 on, a list can hold several names. The code finds each occupant's rating by
        ' matching the slot's name against the bench name cells, so this ranking assumes each name
        ' appears in only one bench row.
        If Strings.Left(homebench(1, 2).Value, 1) <> "-" And Strings.Left(homebench(1, 2).Value, 1) <> " " And homebench(1, 2).Value <> "" Then
            ' Row 2 is the first row that can meet a list holding two names, so its block splits
            ' into three states: empty, one name, and two names.
            If homebench(0, 2).Value = "DEF" Or homebench(0, 2).Value = "M-D" Then
                ' Slot 2 is only ever filled after slot 1, so an empty slot 1 means the list is
                ' empty and row 2 goes straight to the top.
                If HDEF1 = "-" And HDEF2 = "-" Then
                    ' Example: row 0 "MID" and row 1 "FWD" leave the defence list empty. A "DEF"
                    ' row 2 goes straight to HDEF1, and no rating cell is read for it.
                    HDEF1 = homebench(1, 2).Value
                Else
                    ' Exactly one name is filled. Its bench row must be found before its rating
                    ' can be compared.
                    If HDEF2 = "-" And HDEF1 <> "-" Then
                        ' The single occupant came from either row 0 or row 1, and this checks for
                        ' row 0.
                        If HDEF1 = homebench(1, 0).Value Then
                            ' Here the occupant test and the rating test are nested Ifs, so this
                            ' path converts the rating cells of rows 2 and 0 only. Row 1's cell is
                            ' not read on this path.
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 2).Value
                            Else
                                ' A row 2 that ties with or rates below row 0 is appended as slot
                                ' 2, and row 0 keeps the top.
                                HDEF2 = homebench(1, 2).Value
                            End If

                        Else
                            ' The single occupant is not row 0, so it can only be row 1. Its
                            ' rating is taken from homebench(2, 1).
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                                ' Example: row 0 "FWD", row 1 DEF 50 and row 2 M-D 64. The lone
                                ' occupant is row 1, and 64 > 50, so the list becomes row 2, row
                                ' 1. HMID1 also gets row 2, because neither earlier row was a
                                ' midfield code.
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 2).Value
                            Else
                                ' A tie here keeps row 1 on top, the same rule as the row 0 case
                                ' above.
                                HDEF2 = homebench(1, 2).Value
                            End If
                        End If

                    ElseIf HDEF1 <> "-" And HDEF2 <> "-" Then
                        ' Two names are filled, so this is an insertion. Slot 1 is tested first,
                        ' then slot 2, and the new row goes above the first occupant it strictly
                        ' outranks. Because And does not short-circuit, every CInt in these
                        ' conditions runs even when the name test fails. So the rating cells of
                        ' rows 0 and 1 must convert even when those rows were skipped. Example:
                        ' row 0 DEF 60, row 1 M-D 70, row 2 DEF 65. After row 1 the list is row1,
                        ' row0. Here 65 > 70 fails for slot 1, but 65 > 60 holds for slot 2, so
                        ' the result is row1, row2, row0.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            ' Example: row 0 DEF 80 and row 1 DEF 60 give row 0, row 1. A row 2
                            ' rated 90 beats slot 1, so every name moves down one and the list
                            ' becomes row 2, row 0, row 1.
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 2).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            ' With two names filled, HDEF1 holding row 1 means row 1 strictly beat
                            ' row 0. Example: 60, 70 and then 75 for rows 0, 1 and 2 give row 2,
                            ' row 1, row 0.
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 2).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            ' The row 1 and row 0 tests on slot 2 can come in either order,
                            ' because a slot's name matches only one bench row. Only the slots
                            ' from the insertion point down are shifted.
                            HDEF3 = HDEF2
                            ' Example: row 0 DEF 80 and row 1 DEF 60 give row 0, row 1. A row 2
                            ' rated 70 fails against 80 and beats 60, so it takes slot 2 and the
                            ' list becomes row 0, row 2, row 1.
                            HDEF2 = homebench(1, 2).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF3 = HDEF2
                            ' Slot 1 is left as it is. This branch is reached only after both slot
                            ' 1 tests failed, so row 2 does not strictly outrank the top name.
                            HDEF2 = homebench(1, 2).Value
                        Else
                            ' Row 2 outranks neither occupant, or ties with one, so it goes to the
                            ' first empty slot, which is always slot 3 here.
                            HDEF3 = homebench(1, 2).Value
                        End If

                    End If

                End If
            End If

            ' This is the midfield pass for row 2 and uses the same insertion rules as the defence
            ' pass above it. The HMID slots are shifted independently of HDEF.
            If homebench(0, 2).Value = "MID" Or homebench(0, 2).Value = "M-D" Or homebench(0, 2).Value = "M-F" Then
                ' The Or tests list the codes in a different order from row 1's block. Or order
                ' does not change which codes qualify, so the same three codes enter midfield.
                If HMID1 = "-" And HMID2 = "-" Then
                    HMID1 = homebench(1, 2).Value
                Else
                    ' The one-name test checks HMID1 filled and HMID2 empty. Slot 3 cannot be
                    ' filled yet, because only rows 0 and 1 came before.
                    If HMID2 = "-" And HMID1 <> "-" Then
                        If HMID1 = homebench(1, 0).Value Then
                            ' Only row 0's rating is compared here. The nested If means row 1's
                            ' cell is not converted on this path.
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 2).Value
                            Else
                                HMID2 = homebench(1, 2).Value
                            End If

                        Else
                            ' Reaching this Else means HMID1 is not row 0. Row 0 either had a
                            ' non-midfield code or was skipped for its name, so the occupant is
                            ' row 1.
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 2).Value
                            Else
                                HMID2 = homebench(1, 2).Value
                            End If
                        End If

                    ElseIf HMID1 <> "-" And HMID2 <> "-" Then
                        ' Example: row 0 M-D 55, row 1 MID 72 and row 2 M-F 60. After row 1 the
                        ' list is row 1, row 0. Row 2 fails against 72 and beats 55, so the list
                        ' becomes row 1, row 2, row 0.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 2).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 2).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 2).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 2).Value
                        Else
                            ' Row 2 is appended below both names when it wins neither strict test.
                            ' Example: 70, 65 and then 65 place row 2 after the earlier 65 row.
                            HMID3 = homebench(1, 2).Value
                        End If

                    End If

                End If
            End If

            ' This is the attack pass for row 2 and is identical in shape to the defence and
            ' midfield passes.
            If homebench(0, 2).Value = "FWD" Or homebench(0, 2).Value = "M-F" Then
                ' For row 2 only "FWD" and "M-F" enter attack. A "DEF" or "MID" row 2 leaves the
                ' HFWD slots as rows 0 and 1 left them.
                If HFWD1 = "-" And HFWD2 = "-" Then
                    HFWD1 = homebench(1, 2).Value
                Else
                    If HFWD2 = "-" And HFWD1 <> "-" Then
                        ' A single attack name came from row 0 or row 1, and this test tells them
                        ' apart by name so the right rating cell is read.
                        If HFWD1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 2).Value
                            Else
                                HFWD2 = homebench(1, 2).Value
                            End If

                        Else
                            If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 2).Value
                            Else
                                HFWD2 = homebench(1, 2).Value
                            End If
                        End If

                    ElseIf HFWD1 <> "-" And HFWD2 <> "-" Then
                        ' Example: row 0 FWD 66 and row 1 M-F 70 give row 1, row 0. A row 2 FWD at
                        ' 69 fails against 70 and beats 66, so it lands in slot 2 through the row
                        ' 0 test further down.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 2).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 2).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 2).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 2).Value
                        Else
                            ' This line appends row 2 when it ties with or loses to both names. It
                            ' is the only way HFWD3 is filled from row 2 without shifting.
                            HFWD3 = homebench(1, 2).Value
                        End If

                    End If

                End If
            End If

        End If

        ' Row 3 can meet zero to three filled slots, and any occupant may have come from rows 0, 1
        ' or 2. Each state has its own branch below.
        If Strings.Left(homebench(1, 3).Value, 1) <> "-" And Strings.Left(homebench(1, 3).Value, 1) <> " " And homebench(1, 3).Value <> "" Then
            ' Row 3 blocks test slots 1 to 3 because three earlier rows can have filled at most
            ' three slots, which leaves slot 4 free for row 3.
            If homebench(0, 3).Value = "DEF" Or homebench(0, 3).Value = "M-D" Then
                ' An empty list takes row 3 at the top without a comparison. Slots are always
                ' filled from the top, so checking that slots 1 to 3 are all "-" is the empty
                ' test.
                If HDEF1 = "-" And HDEF2 = "-" And HDEF3 = "-" Then
                    ' Example: rows 0 to 2 are all "MID" or "FWD". A "DEF" row 3 becomes HDEF1 and
                    ' will be the defender hautosub offers unless row 4 beats it.
                    HDEF1 = homebench(1, 3).Value
                Else
                    ' Exactly one occupant exists here. The checks below find which earlier row it
                    ' came from so that row's rating can be compared.
                    If HDEF2 = "-" And HDEF1 <> "-" And HDEF3 = "-" Then
                        ' The lone occupant is searched among rows 0, 1 and 2 in turn. At most one
                        ' name test can match, so the ElseIf order only decides how many cells are
                        ' compared before the match.
                        If HDEF1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 3).Value
                            Else
                                HDEF2 = homebench(1, 3).Value
                            End If
                        ElseIf HDEF1 = homebench(1, 1).Value Then
                            ' The occupant here is row 1, which means row 0 did not enter this
                            ' list, so row 1's own rating is the one to beat.
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 3).Value
                            Else
                                HDEF2 = homebench(1, 3).Value
                            End If
                        Else
                            ' Rows 0 and 1 have been ruled out, so the single occupant must be row
                            ' 2.
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                                ' Example: row 2 DEF 55 is alone and row 3 DEF 58 arrives. 58 >
                                ' 55, so row 2 moves down and row 3 takes the top.
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 3).Value
                            Else
                                ' Example: rows 0 and 1 are not defenders, and rows 2 and 3 are
                                ' both DEF 55. The tie keeps row 2 first, so the list is row 2,
                                ' row 3.
                                HDEF2 = homebench(1, 3).Value
                            End If
                        End If

                    ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 = "-" Then
                        ' Two occupants exist here. Any of the three earlier rows can be in either
                        ' slot, so every slot-and-row pair is tested. The first true condition
                        ' decides where row 3 is inserted.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            ' Two filled slots can hold any two of rows 0 to 2. The slot 1 tests
                            ' come first for every possible row, so a strict win over the top name
                            ' is always found before any slot 2 test.
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            ' All slot 1 tests failed to get here, so row 3 does not strictly beat
                            ' the top name. Slot 1 is left alone and only slots 2 and 3 change.
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            ' Example: row 0 DEF 50, row 1 MID and row 2 DEF 65 give row 2, row 0.
                            ' A row 3 DEF 60 fails against 65 and beats 50, so the list becomes
                            ' row 2, row 3, row 0.
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            ' Slot 2 can hold row 2 only if row 2 did not beat the row in slot 1,
                            ' so reaching this test means row 3 already failed against that higher
                            ' name.
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        Else
                            ' If row 3 strictly outranks neither occupant, it is appended as slot
                            ' 3.
                            HDEF3 = homebench(1, 3).Value
                        End If

                    ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 <> "-" Then
                        ' Three occupants exist here, so an insertion at position k must shift
                        ' every slot from k down by one. Slot 4 can only receive a shifted name or
                        ' an appended one.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            ' The shifts are written bottom-up, starting with slot 4. Writing them
                            ' top-down would overwrite a name before it is copied down.
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 3).Value
                        ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            ' Slot 3 is tested only after every slot 1 and slot 2 test failed, so
                            ' row 3 lands as low as slot 3 only when it does not strictly outrank
                            ' either of the top two names.
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 3).Value
                        ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 3).Value
                        ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            ' Example: rows 0 to 2 are DEF 80, 70 and 60, giving row 0, row 1, row
                            ' 2. A row 3 DEF 65 fails against 80 and 70 and beats 60, so the list
                            ' becomes row 0, row 1, row 3, row 2.
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 3).Value
                        Else
                            ' A tie or a lower rating than all three occupants puts row 3 in slot
                            ' 4.
                            HDEF4 = homebench(1, 3).Value
                        End If
                    End If
                End If
            End If

            ' This is the midfield pass for row 3. It uses the same state branches and shifting as
            ' the defence pass, working on the HMID slots.
            If homebench(0, 3).Value = "MID" Or homebench(0, 3).Value = "M-D" Or homebench(0, 3).Value = "M-F" Then
                ' Checking the top three slots is enough for the empty test here, because before
                ' row 3 no list can hold more than three names.
                If HMID1 = "-" And HMID2 = "-" And HMID3 = "-" Then
                    HMID1 = homebench(1, 3).Value
                Else
                    ' Slot 3 is tested "-" as well as slot 2. The list fills from the top, so this
                    ' pair of tests picks out exactly the one-name state.
                    If HMID2 = "-" And HMID1 <> "-" And HMID3 = "-" Then
                        If HMID1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 3).Value
                            Else
                                HMID2 = homebench(1, 3).Value
                            End If
                        ElseIf HMID1 = homebench(1, 1).Value Then
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 3).Value
                            Else
                                HMID2 = homebench(1, 3).Value
                            End If
                        Else
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 3).Value
                            Else
                                HMID2 = homebench(1, 3).Value
                            End If
                        End If

                    ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 = "-" Then
                        ' The slot and row pairs are tried in the same order as in defence: slot 1
                        ' with rows 0, 1 and 2, then slot 2, then the append. The first true test
                        ' decides the place.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        Else
                            HMID3 = homebench(1, 3).Value
                        End If

                    ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 <> "-" Then
                        ' With three midfield names filled, rows 0, 1 and 2 are all midfield
                        ' codes, so each occupant test can match and the lowest the new row can go
                        ' is slot 4.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 3).Value
                        ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            ' Only slots 3 and 4 change here. Slot 4 takes the displaced name and
                            ' slot 3 takes row 3, because row 3 failed against both higher names.
                            HMID4 = HMID3
                            HMID3 = homebench(1, 3).Value
                        ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 3).Value
                        ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 3).Value
                        Else
                            ' Example: rows 0 to 2 are M-F 70, MID 70 and M-D 70, and row 3 is MID
                            ' 70. All tests fail on ties, so row 3 goes to slot 4 and bench order
                            ' is kept.
                            HMID4 = homebench(1, 3).Value
                        End If
                    End If
                End If
            End If

            ' This is the attack pass for row 3 and mirrors the defence and midfield passes.
            If homebench(0, 3).Value = "FWD" Or homebench(0, 3).Value = "M-F" Then
                ' Attack for row 3 takes "FWD" and "M-F", so a "MID" row 3 changes only the
                ' midfield list and an "M-F" row 3 may change both lists.
                If HFWD1 = "-" And HFWD2 = "-" And HFWD3 = "-" Then
                    HFWD1 = homebench(1, 3).Value
                Else
                    ' The lone attack name can be row 0, 1 or 2. The nested tests below find which
                    ' one, so that row's own rating is compared with row 3.
                    If HFWD2 = "-" And HFWD1 <> "-" And HFWD3 = "-" Then
                        If HFWD1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 3).Value
                            Else
                                HFWD2 = homebench(1, 3).Value
                            End If

                        ElseIf HFWD1 = homebench(1, 1).Value Then
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 3).Value
                            Else
                                HFWD2 = homebench(1, 3).Value
                            End If
                        Else
                            If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 3).Value
                            Else
                                HFWD2 = homebench(1, 3).Value
                            End If
                        End If

                    ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 = "-" Then
                        ' Two filled attack slots mean exactly two of rows 0 to 2 were attack
                        ' codes. The tests look for each possible pair by name, slot 1 first.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        Else
                            HFWD3 = homebench(1, 3).Value
                        End If

                    ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 <> "-" Then
                        ' All of rows 0 to 2 are attack codes in this branch. Row 3 is placed
                        ' above the first name it strictly outranks, reading down from the top.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 3).Value
                        ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            ' Reaching a slot 3 test means row 3 did not strictly beat slot 1 or
                            ' slot 2. Only the third name and below move.
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 3).Value
                        ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 3).Value
                        ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 3).Value
                        Else
                            ' This appends row 3 as the fourth attack name. Slot 5 is still "-",
                            ' since it can only be filled by row 4.
                            HFWD4 = homebench(1, 3).Value
                        End If
                    End If
                End If
            End If

        End If


        ' Row 4 is the last bench row, so its insertion finishes the lists. At most five rows
        ' exist, so a list can never need more than five slots.
        If Strings.Left(homebench(1, 4).Value, 1) <> "-" And Strings.Left(homebench(1, 4).Value, 1) <> " " And homebench(1, 4).Value <> "" Then
            ' Row 4 can meet any number of filled slots from zero to four, so each list block
            ' below has five states: empty, one, two, three or four names.
            If homebench(0, 4).Value = "DEF" Or homebench(0, 4).Value = "M-D" Then
                ' An empty list takes row 4 at the top without a comparison. The four "-" tests
                ' stand for "no earlier row qualified for this list."
                If HDEF1 = "-" And HDEF2 = "-" And HDEF3 = "-" And HDEF4 = "-" Then
                    ' Example: rows 0 to 3 are all "MID" or "FWD" and row 4 is "DEF". Row 4
                    ' becomes the only defence name and the one hautosub offers to every "DEF"
                    ' starter.
                    HDEF1 = homebench(1, 4).Value
                Else
                    ' Exactly one occupant exists here. It may come from any of rows 0 to 3.
                    If HDEF2 = "-" And HDEF1 <> "-" And HDEF3 = "-" And HDEF4 = "-" Then
                        ' The lone occupant can now come from any of rows 0 to 3. The tests try
                        ' rows 0, 1 and 2 by name, and the final Else covers row 3.
                        If HDEF1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 4).Value
                            Else
                                HDEF2 = homebench(1, 4).Value
                            End If
                        ElseIf HDEF1 = homebench(1, 1).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 4).Value
                            Else
                                HDEF2 = homebench(1, 4).Value
                            End If
                        ElseIf HDEF1 = homebench(1, 2).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 4).Value
                            Else
                                HDEF2 = homebench(1, 4).Value
                            End If
                        Else
                            ' Rows 0, 1 and 2 have been ruled out, so the single occupant must be
                            ' row 3.
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                                ' Example: rows 0 to 2 are not defence codes, and row 3 is DEF 40
                                ' and row 4 is DEF 41. 41 > 40, so the list becomes row 4, row 3.
                                HDEF2 = HDEF1
                                HDEF1 = homebench(1, 4).Value
                            Else
                                HDEF2 = homebench(1, 4).Value
                            End If
                        End If

                    ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 = "-" Then
                        ' Slot 4 is not tested here. Slots fill strictly from the top, so an empty
                        ' slot 3 already means slot 4 is empty.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            ' This two-name state can hold any two of rows 0 to 3. The slot 1
                            ' tests cover all four rows before any slot 2 test runs.
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            ' HDEF2 holds row 1 only when the slot 1 name strictly outranked it or
                            ' tied with it and came from row 0. Beating row 1 here moves row 1
                            ' down to slot 3.
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        Else
                            ' Row 4 goes below both occupants when it beats neither of them
                            ' strictly.
                            HDEF3 = homebench(1, 4).Value
                        End If

                    ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 <> "-" And HDEF4 = "-" Then
                        ' Three occupants exist here. The row can go above any of them, and
                        ' everything below its position moves down one slot.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            ' Three names mean three of rows 0 to 3 are defence codes. Each
                            ' insertion point has four row tests, one for each row that could sit
                            ' in that slot.
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            ' Example: rows 0 to 2 are DEF 90, 80 and 50, giving row 0, row 1, row
                            ' 2. A row 4 DEF 60 fails against 90 and 80 and beats row 1's... beats
                            ' the 50 in slot 3, so it takes slot 3 and row 2 moves to slot 4.
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        Else
                            ' When no strict win is found, row 4 is appended as slot 4.
                            HDEF4 = homebench(1, 4).Value

                        End If
                    Else
                        ' This branch is reached only when four slots are filled, which needs rows
                        ' 0 to 3 all in this list. It is the only place HDEF5 is ever written.
                        If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            ' Slot 5 is written first and slot 1 last. Each slot is copied down
                            ' before it is overwritten, so no name is lost during the shift.
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = HDEF2
                            HDEF2 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = HDEF3
                            HDEF3 = homebench(1, 4).Value
                        ElseIf HDEF4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            ' Slot 4 is the last place that can be won by a strict comparison.
                            ' Below it only the plain append to slot 5 remains.
                            HDEF5 = HDEF4
                            HDEF4 = homebench(1, 4).Value
                        ElseIf HDEF4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = homebench(1, 4).Value
                        ElseIf HDEF4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF5 = HDEF4
                            HDEF4 = homebench(1, 4).Value
                        ElseIf HDEF4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            ' Example: rows 0 to 3 are DEF 90, 80, 70 and 60. A row 4 DEF 65 fails
                            ' against the top three and beats 60, so the list becomes rows 0, 1,
                            ' 2, 4, 3.
                            HDEF5 = HDEF4
                            HDEF4 = homebench(1, 4).Value
                        Else
                            ' Row 4 strictly outranks none of the four, or ties with them, so it
                            ' takes the bottom slot.
                            HDEF5 = homebench(1, 4).Value
                        End If

                    End If
                End If
            End If

            ' This is the midfield pass for row 4. Its structure matches the defence pass, and
            ' only HMID slots are written.
            If homebench(0, 4).Value = "MID" Or homebench(0, 4).Value = "M-D" Or homebench(0, 4).Value = "M-F" Then
                ' Midfield takes "MID", "M-D" and "M-F", so on a bench of all-midfield codes this
                ' list is the one that can fill all five slots.
                If HMID1 = "-" And HMID2 = "-" And HMID3 = "-" And HMID4 = "-" Then
                    HMID1 = homebench(1, 4).Value
                Else
                    ' All four upper slots are checked so that only the true one-name state enters
                    ' here. Slots fill from the top, so the tests on slots 3 and 4 agree with the
                    ' one on slot 2.
                    If HMID2 = "-" And HMID1 <> "-" And HMID3 = "-" And HMID4 = "-" Then
                        If HMID1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 4).Value
                            Else
                                HMID2 = homebench(1, 4).Value
                            End If
                        ElseIf HMID1 = homebench(1, 1).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 4).Value
                            Else
                                HMID2 = homebench(1, 4).Value
                            End If
                        ElseIf HMID1 = homebench(1, 2).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 4).Value
                            Else
                                HMID2 = homebench(1, 4).Value
                            End If
                        Else
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                                HMID2 = HMID1
                                HMID1 = homebench(1, 4).Value
                            Else
                                HMID2 = homebench(1, 4).Value
                            End If
                        End If

                    ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 = "-" Then
                        ' As in defence, slot 4 is not tested in this two-name state. An empty
                        ' slot 3 already means nothing lies below it.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        Else
                            HMID3 = homebench(1, 4).Value
                        End If

                    ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 <> "-" And HMID4 = "-" Then
                        ' Three midfield names: row 4 is tried against each slot in turn, and for
                        ' each slot against every earlier row that could be sitting there.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        Else
                            HMID4 = homebench(1, 4).Value

                        End If
                    Else
                        ' All four midfield slots are filled, so any insertion here pushes the
                        ' current slot 4 occupant into HMID5.
                        If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            ' All four midfield slots are filled only when rows 0 to 3 all carry
                            ' "MID", "M-D" or "M-F". Every insertion here shifts the current slot
                            ' 4 name into slot 5.
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            ' Example: rows 0 to 4 are M-D 70, MID 65, M-F 75, MID 65 and M-F 80.
                            ' Before row 4 the list is rows 2, 0, 1, 3, with row 3 appended after
                            ' tying with row 1. Here 80 > 75, so the list becomes rows 4, 2, 0, 1,
                            ' 3, and hautosub offers row 4 to midfield starters.
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = HMID2
                            HMID2 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID5 = HMID4
                            HMID4 = HMID3
                            HMID3 = homebench(1, 4).Value
                        ElseIf HMID4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            ' Reaching slot 4 means row 4 lost to or tied with each of the top
                            ' three names. Only the fourth name moves, into slot 5.
                            HMID5 = HMID4
                            HMID4 = homebench(1, 4).Value
                        ElseIf HMID4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID5 = HMID4
                            HMID4 = homebench(1, 4).Value

                        ElseIf HMID4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID5 = HMID4
                            HMID4 = homebench(1, 4).Value
                        ElseIf HMID4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID5 = HMID4
                            HMID4 = homebench(1, 4).Value
                        Else
                            ' This is the plain append. Row 4 becomes the fifth midfield name when
                            ' it strictly beats none of the four, for example when its rating
                            ' equals the lowest one already listed.
                            HMID5 = homebench(1, 4).Value

                        End If
                    End If
                End If
            End If

            ' This is the attack pass for row 4, identical in structure to the defence and
            ' midfield passes.
            If homebench(0, 4).Value = "FWD" Or homebench(0, 4).Value = "M-F" Then
                ' The attack list only changes for "FWD" or "M-F" in row 4. A "DEF", "MID" or
                ' "M-D" row 4 leaves every HFWD slot as row 3 left it.
                If HFWD1 = "-" And HFWD2 = "-" And HFWD3 = "-" And HFWD4 = "-" Then
                    HFWD1 = homebench(1, 4).Value
                Else
                    ' All of slot 2 to slot 4 are tested "-" together with a filled slot 1, which
                    ' singles out the one-name state from the four-name one reached by the final
                    ' Else.
                    If HFWD2 = "-" And HFWD1 <> "-" And HFWD3 = "-" And HFWD4 = "-" Then
                        If HFWD1 = homebench(1, 0).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 4).Value
                            Else
                                HFWD2 = homebench(1, 4).Value
                            End If

                        ElseIf HFWD1 = homebench(1, 1).Value Then
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 4).Value
                            Else
                                HFWD2 = homebench(1, 4).Value
                            End If
                        ElseIf HFWD1 = homebench(1, 2).Value Then
                            ' Example, with the same bench as the midfield example: rows 2 and 4
                            ' are the only attack codes, rated 75 and 80. The lone name is row 2,
                            ' and 80 > 75, so the attack list becomes row 4, row 2.
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 4).Value
                            Else
                                HFWD2 = homebench(1, 4).Value
                            End If
                        Else
                            If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                                HFWD2 = HFWD1
                                HFWD1 = homebench(1, 4).Value
                            Else
                                HFWD2 = homebench(1, 4).Value
                            End If
                        End If

                    ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 = "-" Then
                        ' Two attack names can be any two of rows 0 to 3. As in the other blocks,
                        ' the slot 1 tests for all four rows come before any slot 2 test.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        Else
                            HFWD3 = homebench(1, 4).Value
                        End If

                    ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 <> "-" And HFWD4 = "-" Then
                        ' With three attack names, row 4 can be inserted at slots 1 to 3 or
                        ' appended at slot 4. Each insertion shifts only the names at and below
                        ' its slot.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        Else
                            HFWD4 = homebench(1, 4).Value

                        End If
                    Else
                        ' All four attack slots are filled here. Only this branch can write HFWD5,
                        ' and it uses the same bottom-up shift order.
                        If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            ' All four upper attack slots hold rows 0 to 3. Row 4 at the top
                            ' pushes every name down one, and the old fourth name lands in slot 5.
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = HFWD2
                            HFWD2 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = HFWD3
                            HFWD3 = homebench(1, 4).Value
                        ElseIf HFWD4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            ' The slot 4 tests run last, after every higher slot has rejected row
                            ' 4. One strict win here moves only the fourth name into slot 5.
                            HFWD5 = HFWD4
                            HFWD4 = homebench(1, 4).Value
                        ElseIf HFWD4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = homebench(1, 4).Value
                        ElseIf HFWD4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = homebench(1, 4).Value
                        ElseIf HFWD4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD5 = HFWD4
                            HFWD4 = homebench(1, 4).Value
                        Else
                            ' This is the final possible write of the method. Row 4 becomes the
                            ' fifth attack name on a tie or lower rating, and hautosub still reads
                            ' only HFWD1 from the finished list.
                            HFWD5 = homebench(1, 4).Value
                        End If

                    End If
                End If
            End If

        End If

    End Sub

End Class
