' Picks a random play outcome for the form: FACAction rolls a number from 1 to 100, looks it up in
' one of two fixed tables, and writes the result into the FACtype string and two companion string
' fields, all held outside the method. The values of zone and vpossession decide which table is
' read. Inside both tables, the signed homeroad value, read together with vpossession, moves some
' rows toward "TACKLE" or toward a pass result. A second, independent roll may then rewrite
' FACtype once more, with a 65 or 40 percent chance, so only that final value is left in the
' field. Nothing is returned, and Dice, zone, vpossession and homeroad must already be set before
' the call.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In these comments, "tackle-leaning" means vpossession False with homeroad at or above a
    ''' threshold, or vpossession True with homeroad at or below the negated threshold.
    ''' "Pass-leaning" is the mirror: vpossession True with homeroad at or above it, or False with
    ''' homeroad at or below its negative. Each row uses a threshold of 2 or 3. When homeroad lies
    ''' strictly between -2 and 2, neither lean applies, so every row takes its Else value and the
    ''' second roll changes nothing.
    ''' </summary>
    Sub FACAction()
        ' select61 is the one roll that picks the row, and both Select Case blocks are keyed on
        ' it. In each table the Case values and ranges together cover 1 through 100 with no gap or
        ' overlap, so every roll in that range matches exactly one row.
        Dim select61 As Integer = Dice.Next(1, 101)


        ' The two zone tests overlap. For zone above 4.4 and below 4.6, for example 4.5, the first
        ' table is used whatever vpossession is. Outside that band the choice follows possession:
        ' zone 6 reads the first table when vpossession is True and the second when it is False,
        ' and zone 2 does the reverse.
        If (zone > 4.4 And vpossession = True) Or (zone < 4.6 And vpossession = False) Then
            ' First table layout: rows 1 to 48 are pass results (PASS1, PASS1W, PASS2, PASS3),
            ' some of which switch to TACKLE when tackle-leaning. Rows 49 to 56 default to PASS0
            ' and rows 57 to 63 to TACKLE, several with pass-leaning switches. Rows 64 to 87 are
            ' fixed numbered TACKLE strings, and rows 88 to 100 are all PASS1W.
            Select Case select61
                Case 1
                    ' Row 1 always gives PASS1 here, but because it is exact PASS1, it can still
                    ' be turned into TACKLE by the tackle-leaning rewrite after the table.
                    FACtype = "PASS1"
                    attacker = "11"
                    defender = "2"
                Case 2
                    ' Threshold 3: with vpossession False this needs homeroad of 3 or more, and
                    ' with True it needs -3 or less. A homeroad of exactly 2 or -2 falls through
                    ' to PASS1 here, though the 40 percent rewrite later can still make it TACKLE.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                Case 3
                    FACtype = "PASS1"
                    attacker = "11"
                    defender = "4"
                ' A range gives a row more weight: 4 To 6 covers three of the hundred rolls, so
                ' this result comes up 3 percent of the time before any rewrite.
                Case 4 To 6
                    FACtype = "PASS1"
                    attacker = "10"
                    defender = "7"
                Case 7 To 8
                    ' Same threshold-3 tackle switch as row 2, but weighted by two rolls, 7 and 8.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "10"
                    defender = "4"
                Case 9
                    FACtype = "PASS1"
                    attacker = "10"
                    defender = "2"
                Case 10 To 11
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "2"
                Case 12
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "3"
                Case 13
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "4"
                Case 14
                    ' Row 14 also uses threshold 3, so it behaves like rows 2 and 7 to 8 for the
                    ' same homeroad.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "9"
                    defender = "5"
                Case 15
                    ' PASS1W is a separate string from PASS1. Both rewrite blocks compare FACtype
                    ' by exact string, and none of them lists PASS1W, so this row keeps PASS1W
                    ' whatever homeroad is.
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "6"
                Case 16 To 18
                    ' The threshold drops to 2 for rows 16 to 20, 24 and 31 to 34. A homeroad of
                    ' exactly 2 with vpossession False, or -2 with True, already switches these
                    ' rows to TACKLE, while threshold-3 rows such as 2, 14 and 26 stay PASS1 for
                    ' the same input.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "11"
                Case 19
                    ' Same threshold-2 switch as rows 16 to 18; only the companion strings differ.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "3"
                Case 20
                    ' Threshold 2 again, as for rows 16 to 19.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "6"
                Case 21
                    FACtype = "PASS1"
                    attacker = "8"
                    defender = "4"
                Case 22
                    FACtype = "PASS1"
                    attacker = "7"
                    defender = "5"
                Case 23
                    ' Second PASS1W row inside the 1 to 48 block; like row 15, no later test
                    ' matches it.
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "6"
                Case 24
                    ' Threshold 2: homeroad 2 with vpossession False is already enough to give
                    ' TACKLE.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "7"
                    defender = "3"
                Case 25
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "5"
                Case 26
                    ' Row 26 returns to threshold 3, so a homeroad of magnitude 2 leaves it PASS1
                    ' until the second roll.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "5"
                    defender = "6"
                Case 27
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "5"
                Case 28
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "5"
                Case 29
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "5"
                Case 30
                    ' From 30 to 47 the base result is PASS2. This table's rewrite only matches
                    ' PASS1, TACKLE and PASS0, so the PASS2 rows here change only through their
                    ' own inline tests, never through the second roll.
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "2"
                Case 31
                    ' Rows 31 to 34 replace PASS2 with TACKLE at threshold 2. This inline switch
                    ' is the only way a PASS2 row in the first table can become TACKLE.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "7"
                Case 32
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "4"
                Case 33 To 34
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "10"
                    defender = "6"
                Case 35
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "5"
                Case 36
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "2"
                Case 37
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "3"
                Case 38
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "4"
                Case 39
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "5"
                Case 40
                    ' Row 40 uses threshold 3, unlike rows 31 to 34, so a homeroad of magnitude 2
                    ' keeps PASS2 here.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 41 To 42
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "4"
                Case 43
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "5"
                Case 44
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "3"
                Case 45
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "3"
                Case 46
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "6"
                Case 47
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "11"
                Case 48
                    ' This is the only PASS3 row in the first table, and no later step in this
                    ' branch rewrites PASS3.
                    FACtype = "PASS3"
                    attacker = "5"
                    defender = "4"
                Case 49 To 50
                    ' This is a pass-leaning switch at threshold 2 that turns the default PASS0
                    ' into PASS1. Under tackle-leaning the row stays PASS0, because the
                    ' tackle-leaning rewrite below matches only PASS1. Under pass-leaning, PASS0
                    ' cannot come out of these two rolls.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 51
                    ' Rows 51 to 53 and 56 are plain PASS0. Pass-leaning can still turn them into
                    ' PASS1 through the 65 or 40 percent rewrite.
                    FACtype = "PASS0"
                    attacker = "2"
                    defender = "10"
                Case 52
                    FACtype = "PASS0"
                    attacker = "6"
                    defender = "9"
                Case 53
                    FACtype = "PASS0"
                    attacker = "3"
                    defender = "8"
                Case 54 To 55
                    ' Both leans are tested here, pass-leaning first: pass-leaning gives PASS1 and
                    ' tackle-leaning gives TACKLE, and PASS0 is left only when homeroad is
                    ' strictly between -2 and 2. For a given vpossession and sign of homeroad, at
                    ' most one of the four tests can hold, so their order does not change the
                    ' result.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "9"
                Case 56
                    FACtype = "PASS0"
                    attacker = "4"
                    defender = "9"
                Case 57
                    ' Plain TACKLE with no inline test. Because the string is exactly TACKLE, the
                    ' pass-leaning rewrite below can still turn it into PASS1.
                    FACtype = "TACKLE"
                    attacker = "11"
                    defender = "5"
                Case 58
                    ' This row uses threshold 3 for pass-leaning. So with vpossession True and
                    ' homeroad 2, row 58 stays TACKLE, and then the 40 percent pass-leaning
                    ' rewrite may still turn it into PASS1 if select63 is 40 or less.
                    If vpossession = True And homeroad >= 3 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -3 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "10"
                    defender = "5"
                Case 59 To 61
                    ' Threshold 2, weighted by three rolls: with vpossession False and homeroad
                    ' -2, all of 59 to 61 give PASS1.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "9"
                    defender = "5"
                Case 62
                    ' Same threshold-2 pass-leaning switch as rows 59 to 61, for a single roll.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "8"
                    defender = "5"
                Case 63
                    ' Row 63 is the last plain TACKLE row. Rows 57 to 63 therefore hold every
                    ' default TACKLE in this table.
                    FACtype = "TACKLE"
                    attacker = "7"
                    defender = "5"
                Case 64
                    ' From 64 through 87, every row gives a TACKLE-n string such as TACKLE-5. The
                    ' rewrite below compares against "TACKLE" exactly, so these 24 rolls keep
                    ' their value whatever homeroad and the second roll are.
                    FACtype = "TACKLE-5"
                    attacker = "6"
                    defender = "4"
                Case 65
                    FACtype = "TACKLE-4"
                    attacker = "5"
                    defender = "5"
                Case 66
                    FACtype = "TACKLE-3"
                    attacker = "4"
                    defender = "6"
                Case 67
                    FACtype = "TACKLE-2"
                    attacker = "3"
                    defender = "2"
                Case 68
                    FACtype = "TACKLE-1"
                    attacker = "2"
                    defender = "3"
                Case 69
                    ' TACKLE-1 appears three times, at rows 68, 69 and 70, each with different
                    ' companion strings.
                    FACtype = "TACKLE-1"
                    attacker = "7"
                    defender = "6"
                Case 70
                    FACtype = "TACKLE-1"
                    attacker = "5"
                    defender = "10"
                Case 71
                    FACtype = "TACKLE-2"
                    attacker = "8"
                    defender = "6"
                Case 72
                    ' Each numbered TACKLE string occurs on several rows. For example, TACKLE-2
                    ' comes from rows 67, 71 and 72, so it has a 3 percent base chance.
                    FACtype = "TACKLE-2"
                    attacker = "5"
                    defender = "8"
                Case 73
                    FACtype = "TACKLE-3"
                    attacker = "2"
                    defender = "6"
                Case 74
                    FACtype = "TACKLE-3"
                    attacker = "8"
                    defender = "5"
                Case 75
                    FACtype = "TACKLE-3"
                    attacker = "11"
                    defender = "5"
                Case 76
                    FACtype = "TACKLE-4"
                    attacker = "3"
                    defender = "4"
                Case 77
                    FACtype = "TACKLE-4"
                    attacker = "11"
                    defender = "4"
                Case 78
                    FACtype = "TACKLE-4"
                    attacker = "10"
                    defender = "2"
                Case 79
                    FACtype = "TACKLE-5"
                    attacker = "9"
                    defender = "6"
                Case 80
                    FACtype = "TACKLE-5"
                    attacker = "7"
                    defender = "5"
                Case 81
                    FACtype = "TACKLE-5"
                    attacker = "6"
                    defender = "11"
                Case 82
                    FACtype = "TACKLE-6"
                    attacker = "10"
                    defender = "4"
                Case 83
                    FACtype = "TACKLE-6"
                    attacker = "8"
                    defender = "3"
                Case 84
                    FACtype = "TACKLE-6"
                    attacker = "10"
                    defender = "5"
                Case 85 To 86
                    ' The range 85 To 86 plus row 87 gives TACKLE-7 three of the hundred rolls.
                    FACtype = "TACKLE-7"
                    attacker = "9"
                    defender = "4"
                Case 87
                    FACtype = "TACKLE-7"
                    attacker = "4"
                    defender = "7"
                Case 88
                    ' Rolls 88 to 100 give PASS1W, 13 of the 100 rolls. With rows 15 and 23,
                    ' PASS1W is the result for 15 rolls in this table.
                    FACtype = "PASS1W"
                    attacker = "11"
                    defender = "2"
                Case 89
                    FACtype = "PASS1W"
                    attacker = "10"
                    defender = "4"
                Case 90
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "4"
                Case 91
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "6"
                Case 92
                    FACtype = "PASS1W"
                    attacker = "8"
                    defender = "6"
                Case 93
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "3"
                Case 94 To 95
                    FACtype = "PASS1W"
                    attacker = "6"
                    defender = "8"
                Case 96
                    FACtype = "PASS1W"
                    attacker = "5"
                    defender = "5"
                Case 97
                    FACtype = "PASS1W"
                    attacker = "4"
                    defender = "10"
                Case 98
                    FACtype = "PASS1W"
                    attacker = "3"
                    defender = "7"
                Case 99 To 100
                    FACtype = "PASS1W"
                    attacker = "2"
                    defender = "11"
            End Select
            ' A second roll, independent of select61, drives the rewrite. It is drawn on every
            ' pass through this branch even when no condition below applies, so each call here
            ' takes two values from Dice.
            Dim select63 As Integer = Dice.Next(1, 101)
            ' The order of these tests matters: the magnitude-3 tests must come before the
            ' magnitude-2 ones, or homeroad 5 with vpossession False would match the 40 percent
            ' branch first. Example: row 1 gives PASS1; with vpossession False, homeroad 3 and
            ' select63 50, 50 <= 65 turns it into TACKLE, while select63 70 leaves PASS1.
            If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                If FACtype = "PASS1" And select63 <= 65 Then
                    FACtype = "TACKLE"
                End If
            ElseIf (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                ' This branch is reached only for a tackle-leaning homeroad of at least 2 that did
                ' not meet the threshold of 3. Here 40 of the 100 rolls turn exact PASS1 into
                ' TACKLE, and PASS1W, PASS2 and PASS3 are left alone.
                If FACtype = "PASS1" And select63 <= 40 Then
                    FACtype = "TACKLE"
                End If
            ElseIf (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                ' Pass-leaning mirror of the first test: exact TACKLE and PASS0 become PASS1 65
                ' percent of the time, and TACKLE-n strings are not matched. Example: row 57 gives
                ' TACKLE; with vpossession True, homeroad 4 and select63 10, it becomes PASS1.
                If (FACtype = "TACKLE" Or FACtype = "PASS0") And select63 <= 65 Then
                    FACtype = "PASS1"
                End If
            ElseIf (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                ' This is the 40 percent version for a pass-leaning homeroad of at least 2 but
                ' below 3. When homeroad is strictly between -2 and 2, none of the four branches
                ' runs and FACtype keeps the table value.
                If (FACtype = "TACKLE" Or FACtype = "PASS0") And select63 <= 40 Then
                    FACtype = "PASS1"
                End If
            End If

        Else

            ' Second table, keyed on the same roll: rows 1 to 30 default to PASS1 and rows 31 to
            ' 49 to PASS2. Rows 50 to 57 mix PASS3, PASS0 and pass switches, rows 58 to 69 default
            ' to TACKLE, rows 70 to 87 give TACKLE-n strings (four of which can switch to PASS2),
            ' and rows 88 to 100 give PASS1W.
            Select Case select61
                Case 1 To 2
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "7"
                Case 3 To 4
                    ' Threshold 3, weighted by two rolls: homeroad 3 with vpossession False gives
                    ' TACKLE for both 3 and 4.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "6"
                    defender = "8"
                Case 5
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "9"
                Case 6
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "5"
                Case 7 To 9
                    ' Three rolls, 7 to 9, share this row; together with 12 to 14 these are the
                    ' heaviest PASS1 rows in this table.
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "5"
                Case 10
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "11"
                Case 11
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "7"
                Case 12 To 14
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "11"
                Case 15 To 16
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "10"
                Case 17
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "9"
                Case 18
                    ' Row 18 uses the same threshold-3 tackle switch as rows 3 to 4; PASS1
                    ' otherwise.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "4"

                    defender = "5"
                Case 19 To 20
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "7"
                Case 21
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "8"
                Case 22
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "9"
                Case 23
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "4"
                Case 24
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "2"
                Case 25 To 26
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "11"
                Case 27
                    ' Row 27 uses threshold 3 as well, so homeroad 2 keeps PASS1 here until the
                    ' second roll.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "2"
                    defender = "10"
                Case 28
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "9"
                Case 29
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "3"
                Case 30
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "6"
                Case 31
                    ' From row 31 the inline tackle switch replaces PASS2 instead of PASS1.
                    ' Threshold 3 applies here and at 32 and 36, and threshold 2 at 35, 39, 42 and
                    ' 47.
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "2"
                Case 32
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "3"
                Case 33
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "4"
                Case 34
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "5"
                Case 35
                    ' Threshold 2: homeroad -2 with vpossession True already gives TACKLE here,
                    ' while rows 31, 32 and 36 would stay PASS2.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "7"
                Case 36
                    If vpossession = False And homeroad >= 3 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -3 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "10"
                    defender = "7"
                Case 37
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "4"
                Case 38
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "5"
                Case 39
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 40
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "5"
                Case 41
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "4"
                Case 42
                    ' Another threshold-2 row; the mix of thresholds means the TACKLE share among
                    ' rows 31 to 49 grows in steps as homeroad goes from 2 to 3.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "8"
                    defender = "11"
                Case 43
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "6"
                Case 44
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "5"
                Case 45 To 46
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "3"
                Case 47
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "TACKLE"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "7"
                    defender = "5"
                Case 48
                    FACtype = "PASS2"
                    attacker = "5"
                    defender = "4"
                Case 49
                    FACtype = "PASS2"
                    attacker = "5"
                    defender = "6"
                Case 50
                    ' This row reverses the usual pattern: tackle-leaning at threshold 2 gives
                    ' PASS0, otherwise PASS3. The tackle-leaning rewrite below matches PASS1 to
                    ' PASS3 but not PASS0, so under tackle-leaning these rows stay PASS0. Without
                    ' it they give PASS3, which the pass-leaning rewrite does not match.
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "PASS0"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "PASS0"
                    Else
                        FACtype = "PASS3"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 51
                    If vpossession = False And homeroad >= 2 Then
                        FACtype = "PASS0"
                    ElseIf vpossession = True And homeroad <= -2 Then
                        FACtype = "PASS0"
                    Else
                        FACtype = "PASS3"
                    End If
                    attacker = "7"
                    defender = "11"
                Case 52
                    ' The pass-leaning switch here uses threshold 3 to give PASS3. With
                    ' vpossession True and homeroad 2, the row stays PASS0, which the 40 percent
                    ' pass-leaning rewrite can then lift to PASS2.
                    If vpossession = True And homeroad >= 3 Then
                        FACtype = "PASS3"
                    ElseIf vpossession = False And homeroad <= -3 Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "4"
                    defender = "9"
                Case 53
                    If vpossession = True And homeroad >= 3 Then
                        FACtype = "PASS3"
                    ElseIf vpossession = False And homeroad <= -3 Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "6"
                    defender = "9"
                Case 54
                    FACtype = "PASS0"
                    attacker = "2"
                    defender = "10"
                Case 55
                    ' Threshold 2 pass-leaning gives PASS1. That PASS1 is itself an input to the
                    ' pass-leaning rewrite, so it can then become PASS2.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "10"
                Case 56
                    FACtype = "PASS0"
                    attacker = "3"
                    defender = "8"
                Case 57
                    ' Pass-leaning jumps straight to PASS2 here; otherwise PASS0, which
                    ' tackle-leaning leaves as is, since its rewrite ignores PASS0.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "8"
                Case 58
                    ' Rows 58, 59 and 67 are plain TACKLE. Under pass-leaning, the rewrite below
                    ' can turn them into PASS2 rather than PASS1.
                    FACtype = "TACKLE"
                    attacker = "2"
                    defender = "11"
                Case 59
                    FACtype = "TACKLE"
                    attacker = "3"
                    defender = "7"
                Case 60
                    ' Pass-leaning gives PASS1 here, and the pass-leaning rewrite also matches
                    ' PASS1. Example: vpossession True, homeroad 2, row 60 gives PASS1; select62
                    ' 30 is 40 or less, so FACtype ends as PASS2.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "4"
                    defender = "11"
                Case 61
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "5"
                    defender = "10"
                Case 62
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "5"
                    defender = "8"
                Case 63 To 64
                    ' Same threshold-2 switch, weighted by rolls 63 and 64.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS1"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "6"
                    defender = "7"
                Case 65
                    ' Rows 65 and 66 switch straight to PASS2 under pass-leaning, skipping PASS1.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "7"
                    defender = "5"
                Case 66
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "8"
                    defender = "5"
                Case 67
                    FACtype = "TACKLE"
                    attacker = "9"
                    defender = "11"
                Case 68
                    ' Rows 68 and 69 switch to PASS3 under pass-leaning. PASS3 is not among the
                    ' pass-leaning rewrite's inputs, so it stays PASS3.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS3"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "10"
                    defender = "5"
                Case 69
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS3"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "11"
                    defender = "5"
                Case 70
                    ' From 70 to 87 the base results are TACKLE-n strings, which neither rewrite
                    ' matches, so they hold unless a row's own inline test changes them.
                    FACtype = "TACKLE-1"
                    attacker = "4"
                    defender = "8"
                Case 71
                    FACtype = "TACKLE-1"
                    attacker = "4"
                    defender = "9"
                Case 72
                    FACtype = "TACKLE-2"
                    attacker = "5"
                    defender = "9"
                Case 73
                    FACtype = "TACKLE-2"
                    attacker = "6"
                    defender = "9"
                Case 74
                    FACtype = "TACKLE-3"
                    attacker = "6"
                    defender = "10"
                Case 75
                    FACtype = "TACKLE-3"
                    attacker = "4"
                    defender = "10"
                Case 76
                    ' Rows 76, 78, 81 and 84 are the only TACKLE-n rows with an inline test.
                    ' Pass-leaning at threshold 2 turns them into PASS2; otherwise they keep their
                    ' TACKLE-n value.
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-3"
                    End If
                    attacker = "9"
                    defender = "7"
                Case 77
                    FACtype = "TACKLE-4"
                    attacker = "2"
                    defender = "9"
                Case 78
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-4"
                    End If
                    attacker = "10"
                    defender = "6"
                Case 79
                    FACtype = "TACKLE-4"
                    attacker = "3"
                    defender = "9"
                Case 80
                    FACtype = "TACKLE-5"
                    attacker = "3"
                    defender = "8"
                Case 81
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-5"
                    End If
                    attacker = "8"
                    defender = "4"
                Case 82
                    FACtype = "TACKLE-5"
                    attacker = "11"
                    defender = "7"
                Case 83
                    FACtype = "TACKLE-6"
                    attacker = "2"
                    defender = "10"
                Case 84
                    If vpossession = True And homeroad >= 2 Then
                        FACtype = "PASS2"
                    ElseIf vpossession = False And homeroad <= -2 Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-6"
                    End If
                    attacker = "7"
                    defender = "11"
                Case 85
                    FACtype = "TACKLE-6"
                    attacker = "2"
                    defender = "3"
                Case 86
                    ' Rows 86 and 87 give TACKLE-7, two rolls here against three in the first
                    ' table.
                    FACtype = "TACKLE-7"
                    attacker = "6"
                    defender = "8"
                Case 87
                    FACtype = "TACKLE-7"
                    attacker = "3"
                    defender = "2"
                Case 88
                    ' Rolls 88 to 100 give PASS1W as in the first table, but the weights differ:
                    ' 92 to 93 and 95 to 97 cover several rolls each.
                    FACtype = "PASS1W"
                    attacker = "11"
                    defender = "2"
                Case 89
                    FACtype = "PASS1W"
                    attacker = "10"
                    defender = "4"
                Case 90
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "5"
                Case 91
                    FACtype = "PASS1W"
                    attacker = "8"
                    defender = "6"
                Case 92 To 93
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "3"
                Case 94
                    FACtype = "PASS1W"
                    attacker = "6"
                    defender = "8"
                Case 95 To 97
                    FACtype = "PASS1W"
                    attacker = "5"
                    defender = "9"
                Case 98
                    FACtype = "PASS1W"
                    attacker = "4"
                    defender = "10"
                Case 99
                    FACtype = "PASS1W"
                    attacker = "3"
                    defender = "7"
                Case 100
                    FACtype = "PASS1W"
                    attacker = "2"
                    defender = "11"
            End Select
            ' Second independent roll for this table. Like select63, it is drawn on every call
            ' through this branch.
            Dim select62 As Integer = Dice.Next(1, 101)
            ' The tackle-leaning rewrite here matches PASS1, PASS2 and PASS3, not just PASS1 as in
            ' the first table. Example: row 33 gives PASS2; with vpossession True, homeroad -3 and
            ' select62 65, 65 <= 65 makes it TACKLE, while 66 keeps PASS2.
            If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                If (FACtype = "PASS1" Or FACtype = "PASS2" Or FACtype = "PASS3") And select62 <= 65 Then
                    FACtype = "TACKLE"
                End If
            ElseIf (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                ' This is the 40 percent version for a tackle-leaning homeroad of at least 2 that
                ' failed the threshold of 3; the magnitude-3 test above must stay first.
                If (FACtype = "PASS1" Or FACtype = "PASS2" Or FACtype = "PASS3") And select62 <= 40 Then
                    FACtype = "TACKLE"
                End If
            ElseIf (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                ' The pass-leaning rewrite here targets PASS2, and PASS1 is among its inputs. So a
                ' row already switched to PASS1 inline, such as 55 or 60 to 64, can be promoted a
                ' second time.
                If (FACtype = "TACKLE" Or FACtype = "PASS0" Or FACtype = "PASS1") And select62 <= 65 Then
                    FACtype = "PASS2"
                End If
            ElseIf (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                ' This is the 40 percent pass-leaning version. PASS3 and TACKLE-n values are not
                ' matched, so they pass through unchanged.
                If (FACtype = "TACKLE" Or FACtype = "PASS0" Or FACtype = "PASS1") And select62 <= 40 Then
                    FACtype = "PASS2"
                End If
            End If

        End If

    End Sub

End Class
