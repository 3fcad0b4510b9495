''' <summary>
''' Maps tuner frequencies to channel slots and channel labels for the chosen broadcast standard and
''' country, using module-level state throughout. Frequencies are in kHz; for example, DAB block 5A
''' is 174928. InitPlanFreq fills the 120-slot FrequenceCanal plan from Standard and Pays, so both
''' must be set and InitPlanFreq run before any search. ChercheCanal compares a frequency against
''' each slot after FrequenceReelle adjusts that slot's value, and leaves the matching slot in
''' NoCanal, or -1 if none matches. ChercheNomCanal writes a label into NomCanal, mostly by
''' arithmetic on regular channel spacings; for Italy it also reads NoCanal, so ChercheCanal should
''' run first.
''' </summary>
Module canal

    ''' <summary>
    ''' One DAB block: its position in TabCanalDAB, its label padded to three characters, and its
    ''' frequency.
    ''' </summary>
    Structure CanalDAB_t
        Dim index As Integer
        Dim nom As String
        Dim freq As Integer
        Sub New(index As Integer, nom As String, freq As Integer)
            Me.index = index
            Me.nom = nom
            Me.freq = freq
        End Sub
    End Structure

    Public Frequence As Double
    Public Standard As String
    ''' <summary>
    ''' -1 means no slot matched. ChercheCanal tries the current value before scanning, and
    ''' ChercheNomCanal reads it for Italy.
    ''' </summary>
    Public NoCanal As Integer = -1
    Public NomCanal As String
    ''' <summary>
    ''' Channel plan indexed by slot 0..119. After InitPlanFreq a 0 marks a slot the chosen country
    ''' does not use. Values are the plan frequencies before FrequenceReelle adds any offset.
    ''' </summary>
    Public FrequenceCanal(119) As Integer
    Public Pays As String
    ''' <summary>
    ''' The DAB plan has 41 blocks, and each entry's index equals its array position. The loops over
    ''' 0 To 40 therefore cover every block, and NoCanal can index this table directly.
    ''' </summary>
    Public TabCanalDAB() As CanalDAB_t = { _
        New CanalDAB_t(0, " 5A", 174928), _
        New CanalDAB_t(1, " 5B", 176640), _
        New CanalDAB_t(2, " 5C", 178352), _
        New CanalDAB_t(3, " 5D", 180064), _
        New CanalDAB_t(4, " 6A", 181936), _
        New CanalDAB_t(5, " 6B", 183648), _
        New CanalDAB_t(6, " 6C", 185360), _
        New CanalDAB_t(7, " 6D", 187072), _
        New CanalDAB_t(8, " 7A", 188928), _
        New CanalDAB_t(9, " 7B", 190640), _
        New CanalDAB_t(10, " 7C", 192352), _
        New CanalDAB_t(11, " 7D", 194064), _
        New CanalDAB_t(12, " 8A", 195936), _
        New CanalDAB_t(13, " 8B", 197648), _
        New CanalDAB_t(14, " 8C", 199360), _
        New CanalDAB_t(15, " 8D", 201072), _
        New CanalDAB_t(16, " 9A", 202928), _
        New CanalDAB_t(17, " 9B", 204640), _
        New CanalDAB_t(18, " 9C", 206352), _
        New CanalDAB_t(19, " 9D", 208064), _
        New CanalDAB_t(20, "10A", 209936), _
        New CanalDAB_t(21, "10N", 210096), _
        New CanalDAB_t(22, "10B", 211648), _
        New CanalDAB_t(23, "10C", 213360), _
        New CanalDAB_t(24, "10D", 215072), _
        New CanalDAB_t(25, "11A", 216928), _
        New CanalDAB_t(26, "11N", 217088), _
        New CanalDAB_t(27, "11B", 218640), _
        New CanalDAB_t(28, "11C", 220352), _
        New CanalDAB_t(29, "11D", 222064), _
        New CanalDAB_t(30, "12A", 223936), _
        New CanalDAB_t(31, "12N", 224096), _
        New CanalDAB_t(32, "12B", 225648), _
        New CanalDAB_t(33, "12C", 227360), _
        New CanalDAB_t(34, "12D", 229072), _
        New CanalDAB_t(35, "13A", 230784), _
        New CanalDAB_t(36, "13B", 232496), _
        New CanalDAB_t(37, "13C", 234208), _
        New CanalDAB_t(38, "13D", 235776), _
        New CanalDAB_t(39, "13E", 237488), _
        New CanalDAB_t(40, "13F", 239200) _
    }

    ''' <summary>
    ''' Offsets added by FrequenceReelle to a slot frequency. The QAM set applies to DVB-C, MCNS and
    ''' DVB-C2, and the OFDM set to DVB-T/H and DVB-T2.
    ''' </summary>
    Const cOffsetQAM_8MHz = 3125
    Const cOffsetQAM_7MHz = 2250
    Const cOffsetQAM_6MHz = 1750
    Const cOffsetOFDM_8MHz = 2750
    Const cOffsetOFDM_7MHz = 2250
    Const cOffsetOFDM_6MHz = 1750
    ''' <summary>
    ''' In the default DVB-T branch of FrequenceReelle, slots below this value get the 7MHz OFDM
    ''' offset and slots at or above it get the 8MHz one.
    ''' </summary>
    Const cFreqMinUHF = 470000

    ''' <summary>
    ''' Sets NoCanal to the slot whose frequency lies within a tolerance of freq (30 for DAB, 333
    ''' otherwise), or to -1. The current NoCanal is tried first, so a repeated or slightly drifted
    ''' frequency keeps its slot even when a lower slot would also match. Otherwise the first
    ''' matching slot, counting up from 0, wins.
    ''' </summary>
    Public Sub ChercheCanal(ByVal freq As Double)

        If Standard = "DAB" Then
            ' A channel found under another standard can lie beyond the 41 DAB blocks.
            If NoCanal <> -1 And NoCanal <= 40 Then
                If Math.Abs(TabCanalDAB(NoCanal).freq - freq) <= 30 Then Exit Sub
            End If

            ' NoCanal is itself the loop variable, so Exit Sub leaves it on the match. For
            ' example, freq 176660 is 20 away from 5B's 176640 and gives NoCanal 1. A full pass
            ' leaves NoCanal at 41, which the last line of the method resets.
            For NoCanal = 0 To 40
                If Math.Abs(TabCanalDAB(NoCanal).freq - freq) <= 30 Then Exit Sub
            Next

        Else
            ' With no country selected there is no plan to search, so NoCanal is left as it was.
            If Pays = "" Then Exit Sub
            ' Zero and anything above 865000 clear NoCanal without a scan. With German cable this
            ' means only slots up to 93 (858000) can match, because slot 94 is 866000.
            If freq = 0 Or freq > 865000 Then
                NoCanal = -1
                Exit Sub
            End If

            ' NoCanal may still hold a DAB block number up to 40 from the other branch, which is a
            ' valid slot index here.
            If NoCanal <> -1 Then
                If Math.Abs(FrequenceReelle(FrequenceCanal(NoCanal)) - freq) <= 333 Then Exit Sub
            End If

            ' Example: Europe with DVB-T2 and freq 474000. Slot 21 holds 471250, FrequenceReelle
            ' adds 2750 to give 474000, and no lower slot is within 333, so NoCanal ends at 21.
            For NoCanal = 0 To 119
                If Math.Abs(FrequenceReelle(FrequenceCanal(NoCanal)) - freq) <= 333 Then Exit Sub
            Next

        End If
        ' Reached when the scan ran past its last slot without a match.
        NoCanal = -1
    End Sub

    ''' <summary>
    ''' Turns a plan frequency from FrequenceCanal into the value ChercheCanal compares with the
    ''' tuner, by adding an offset chosen from Standard and Pays. For German cable, and for any
    ''' standard outside the DVB-C and DVB-T groups tested here, fr is returned unchanged.
    ''' </summary>
    Public Function FrequenceReelle(ByVal fr As Double) As Double

        FrequenceReelle = fr
        If Pays <> "German cable" Then
            If Standard = "DVB-C" Or Standard = "MCNS" Or Standard = "DVB-C2" Then
                Select Case Pays
                    Case "USA", "USA cable", "Japan", "Japan cable", "Korea"
                        FrequenceReelle = fr + cOffsetQAM_6MHz
                    Case "Australia"
                        FrequenceReelle = fr + cOffsetQAM_7MHz
                    Case "Europe cable"
                        ' Two Europe cable slots get fixed values instead of an offset. Every
                        ' other slot gets fr + 2750; for example, 303250 becomes 306000.
                        If fr = 112250 Then
                            FrequenceReelle = 113000
                        ElseIf fr = 119250 Then
                            FrequenceReelle = 121000
                        Else
                            FrequenceReelle = fr + cOffsetQAM_8MHz - 375
                        End If
                    Case "France", "France cable"
                        ' France uses the full 3125 offset without the 375 reduction, so 471250
                        ' becomes 474375.
                        FrequenceReelle = fr + cOffsetQAM_8MHz
                    Case Else
                        FrequenceReelle = fr + cOffsetQAM_8MHz - 375
                End Select
            ElseIf Standard = "DVB-T/H" Or Standard = "DVB-T2" Then
                Select Case Pays
                    Case "USA", "USA cable", "Japan", "Japan cable", "Korea"
                        FrequenceReelle = fr + cOffsetOFDM_6MHz
                    Case "Australia"
                        FrequenceReelle = fr + cOffsetOFDM_7MHz
                    Case Else
                        ' For example, 175250 becomes 177500, while 471250 becomes 474000.
                        If fr < cFreqMinUHF Then
                            FrequenceReelle = fr + cOffsetOFDM_7MHz
                        Else
                            FrequenceReelle = fr + cOffsetOFDM_8MHz
                        End If
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills slots strt..stp with Freq, Freq+inc, Freq+2*inc and so on. Nothing is written when
    ''' strt &gt; stp, and each index must fall in 0..119 or the array access throws. For example,
    ''' (21, 69, 8000, 471250) puts 471250 in slot 21 and 471250 + 48*8000 = 855250 in slot 69.
    ''' </summary>
    Public Sub InitFrequenceCanal(ByVal strt As Integer, ByVal stp As Integer, ByVal inc As Integer, ByVal Freq As Integer)
        While strt <= stp
            FrequenceCanal(strt) = Freq
            Freq = Freq + inc
            strt = strt + 1
        End While
    End Sub

    ''' <summary>
    ''' Rebuilds FrequenceCanal from Standard and Pays, so it must run whenever either changes and
    ''' before ChercheCanal. A country with no case here leaves every slot at 0.
    ''' </summary>
    Public Sub InitPlanFreq()

        Dim i As Integer

        If Standard = "DAB" Then
            ' Slots 0..99 first get block 5A's frequency, then slots 0..40 take the real block
            ' values. Slots 41..99 therefore repeat 5A, and slots 100..119 are not touched in this
            ' branch.
            For i = 0 To 99
                FrequenceCanal(i) = 174928
            Next
            For i = 0 To 40
                FrequenceCanal(i) = TabCanalDAB(i).freq
            Next

        Else
            ' Clearing first stops values from a previous plan surviving in slots the chosen
            ' country does not set.
            For i = 0 To 119
                FrequenceCanal(i) = 0
            Next
            ' Within a case, later assignments overwrite earlier ones where ranges overlap, so the
            ' order of the calls matters.
            Select Case Pays
                Case "Europe"
                    InitFrequenceCanal(2, 4, 7000, 48250)
                    InitFrequenceCanal(5, 12, 7000, 175250)
                    InitFrequenceCanal(21, 69, 8000, 471250)
                    InitFrequenceCanal(16, 20, 7000, 140250)
                    InitFrequenceCanal(71, 80, 7000, 231250)
                    InitFrequenceCanal(81, 98, 8000, 303250)
                Case "Europe cable"
                    InitFrequenceCanal(0, 2, 7000, 48250)
                    InitFrequenceCanal(3, 11, 7000, 112250)
                    InitFrequenceCanal(12, 19, 7000, 175250)
                    InitFrequenceCanal(20, 29, 7000, 231250)
                    InitFrequenceCanal(30, 50, 8000, 303250)
                    InitFrequenceCanal(51, 99, 8000, 471250)
                Case "France"
                    InitFrequenceCanal(21, 69, 8000, 471250)
                    FrequenceCanal(2) = 55750
                    FrequenceCanal(3) = 60500
                    FrequenceCanal(4) = 63750
                    InitFrequenceCanal(5, 10, 8000, 176000)
                    InitFrequenceCanal(70, 76, 8000, 120000)
                    InitFrequenceCanal(77, 85, 8000, 224000)
                Case "France cable"
                    InitFrequenceCanal(21, 69, 8000, 471250)
                    ' This run also writes 296000 into slot 20, which the next line replaces; slot
                    ' 71 then starts again at 296000.
                    InitFrequenceCanal(0, 20, 8000, 136000)
                    FrequenceCanal(20) = 128000
                    FrequenceCanal(70) = 120000
                    InitFrequenceCanal(71, 89, 8000, 296000)
                    FrequenceCanal(90) = 32400   'vidéo
                    FrequenceCanal(91) = 37200   'son
                    FrequenceCanal(92) = 38900   '1889/f2.si
                    FrequenceCanal(93) = 39200   '1892/f2.
                    FrequenceCanal(94) = 36150   'adjacent
                    FrequenceCanal(95) = 52125   'L
                    FrequenceCanal(96) = 414750  'L/2+
                    FrequenceCanal(97) = 471250     'U/2+
                    FrequenceCanal(98) = 861750  'SFH3
                Case "USA"
                    InitFrequenceCanal(2, 4, 6000, 55250)
                    InitFrequenceCanal(5, 6, 6000, 77250)
                    InitFrequenceCanal(7, 13, 6000, 175250)
                    InitFrequenceCanal(14, 79, 6000, 471250)
                Case "USA cable"
                    FrequenceCanal(1) = 73250
                    InitFrequenceCanal(2, 4, 6000, 55250)
                    InitFrequenceCanal(5, 6, 6000, 77250)
                    InitFrequenceCanal(7, 13, 6000, 175250)
                    InitFrequenceCanal(14, 22, 6000, 121250)
                    InitFrequenceCanal(23, 94, 6000, 217250)
                    InitFrequenceCanal(95, 99, 6000, 91250)
                Case "Japan"
                    InitFrequenceCanal(1, 2, 6000, 91250)
                    FrequenceCanal(3) = 103250
                    InitFrequenceCanal(4, 7, 6000, 171250)
                    InitFrequenceCanal(8, 12, 6000, 193250)
                    InitFrequenceCanal(13, 62, 6000, 471250)
                Case "Japan cable"
                    InitFrequenceCanal(13, 21, 6000, 109250)
                    FrequenceCanal(22) = 165250
                    FrequenceCanal(23) = 223250
                    InitFrequenceCanal(24, 27, 6000, 231250)
                    InitFrequenceCanal(28, 63, 6000, 253250)
                Case "Korea"
                    InitFrequenceCanal(0, 2, 6000, 55250)
                    InitFrequenceCanal(3, 4, 6000, 77250)
                    ' The longest run: slot 80 ends at 121250 + 75*6000 = 571250.
                    InitFrequenceCanal(5, 80, 6000, 121250)
                    InitFrequenceCanal(81, 82, 6000, 595250)
                    InitFrequenceCanal(83, 84, 6000, 619250)
                    InitFrequenceCanal(85, 86, 6000, 649250)
                    InitFrequenceCanal(87, 90, 6000, 697250)
                    InitFrequenceCanal(91, 92, 6000, 739250)
                    InitFrequenceCanal(93, 95, 6000, 763250)
                    InitFrequenceCanal(96, 97, 6000, 799250)
                    InitFrequenceCanal(98, 99, 6000, 853250)
                Case "OIRT"  'Europe de l'Est
                    FrequenceCanal(1) = 49750
                    FrequenceCanal(2) = 59250
                    FrequenceCanal(3) = 77250
                    FrequenceCanal(4) = 85250
                    FrequenceCanal(5) = 93250
                    InitFrequenceCanal(6, 12, 8000, 175250)
                    InitFrequenceCanal(13, 20, 8000, 111250)
                    InitFrequenceCanal(21, 69, 8000, 471250)
                    InitFrequenceCanal(70, 99, 8000, 231250)
                ' Slots 14, 16 and 20 hold frequencies that also sit in slots 4, 5 and 10 (62250,
                ' 175250, 210250). A fresh ChercheCanal scan finds the lower slot first, so the
                ' higher one is kept only when NoCanal already held it.
                Case "Italia"
                    FrequenceCanal(0) = 294250
                    FrequenceCanal(1) = 46250
                    InitFrequenceCanal(2, 4, 7000, 48250)
                    InitFrequenceCanal(5, 12, 7000, 175250)
                    FrequenceCanal(13) = 53750
                    FrequenceCanal(14) = 62250
                    FrequenceCanal(15) = 82250
                    FrequenceCanal(16) = 175250
                    FrequenceCanal(17) = 183750
                    FrequenceCanal(18) = 192250
                    FrequenceCanal(19) = 201250
                    FrequenceCanal(20) = 210250
                    InitFrequenceCanal(21, 70, 8000, 471250)
                    InitFrequenceCanal(74, 78, 7000, 69250)
                    FrequenceCanal(79) = 59250
                    FrequenceCanal(80) = 93250
                    InitFrequenceCanal(81, 90, 7000, 105250)
                    InitFrequenceCanal(91, 92, 7000, 231250)
                    FrequenceCanal(93) = 247250
                    InitFrequenceCanal(94, 99, 7000, 252250)
                Case "UK"
                    FrequenceCanal(1) = 45000
                    InitFrequenceCanal(2, 5, 5000, 51750)
                    InitFrequenceCanal(6, 14, 5000, 179750)
                    InitFrequenceCanal(21, 69, 8000, 471250)
                    FrequenceCanal(95) = 52125
                    FrequenceCanal(96) = 414750
                    FrequenceCanal(97) = 471250
                    FrequenceCanal(98) = 861750
                Case "Australia"
                    FrequenceCanal(0) = 46250
                    FrequenceCanal(1) = 57250
                    FrequenceCanal(2) = 64250
                    FrequenceCanal(3) = 86250
                    FrequenceCanal(4) = 95250
                    FrequenceCanal(5) = 102250
                    FrequenceCanal(6) = 138250
                    FrequenceCanal(7) = 175250
                    InitFrequenceCanal(8, 11, 7000, 182250)
                    FrequenceCanal(12) = 209250
                    FrequenceCanal(13) = 210250
                    FrequenceCanal(14) = 216250
                    FrequenceCanal(15) = 217250
                    FrequenceCanal(16) = 224250
                    InitFrequenceCanal(28, 69, 7000, 527250)
                Case "German cable"
                    ' Slot n gets 114000 + n*8000, and this run covers 112 slots, ending at
                    ' 1002000 in slot 111.
                    InitFrequenceCanal(0, 111, 8000, 114000)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Builds NomCanal from freq, compared exactly (no tolerance) with plan values before any
    ''' FrequenceReelle offset. A frequency that fits no rule leaves NomCanal empty. freq is reused
    ''' as scratch: once a range test passes, it shrinks to an offset or a channel number, so later
    ''' range tests in the same case cannot pass.
    ''' </summary>
    Public Sub ChercheNomCanal(ByVal freq As Double)

        NomCanal = ""
        If freq = 0 Then
            NomCanal = ""
            Exit Sub
        End If

        If Standard = "DAB" Then
            Dim i As Integer

            ' DAB needs an exact match with a block frequency; for example, 174928 gives " 5A".
            For i = 0 To 40
                If TabCanalDAB(i).freq = freq Then
                    NomCanal = TabCanalDAB(i).nom
                    Exit Sub
                End If
            Next
        Else
            Select Case Pays
                Case "OIRT"
                    Select Case freq
                        Case 49750
                            NomCanal = "R 1"
                        Case 59250
                            NomCanal = "R 2"
                        Case 77250
                            NomCanal = "R 3"
                        Case 85250
                            NomCanal = "R 4"
                        Case 93250
                            NomCanal = "R 5"
                    End Select

                    ' Range labels subtract the first channel's frequency, require a whole number
                    ' of steps, then count up from the first channel number. The "{0,2}" format
                    ' pads to two characters. For example, 119250 gives 8000, then 1 + 1 = 2, then
                    ' "S 2".
                    If freq >= 111250 And freq <= 167250 Then
                        freq = freq - 111250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(1 + freq / 8000)
                            NomCanal = String.Format("S{0,2}", freq)
                        End If
                    End If

                    ' 175250..223250 is 6 steps of 8000, giving R 6 to R12.
                    If freq >= 175250 And freq <= 223250 Then
                        freq = freq - 175250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(6 + freq / 8000)
                            NomCanal = String.Format("R{0,2}", freq)
                        End If
                    End If

                    ' 231250..463250 spans 29 steps, giving S11 to S40.
                    If freq >= 231250 And freq <= 463250 Then
                        freq = freq - 231250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(11 + freq / 8000)
                            NomCanal = String.Format("S{0,2}", freq)
                        End If
                    End If
                Case "Australia"
                    Select Case freq
                        Case 46250
                            NomCanal = "C00"
                        Case 57250
                            NomCanal = "C01"
                        Case 64250
                            NomCanal = "C02"
                        Case 86250
                            NomCanal = "C03"
                        Case 95250
                            NomCanal = "C04"
                        Case 102250
                            NomCanal = "C05"
                        Case 138250
                            NomCanal = "C5A"
                        Case 203250
                            NomCanal = "C9A"
                        Case 209250
                            NomCanal = "C10"
                        Case 210250
                            NomCanal = "N10"
                        Case 216250
                            NomCanal = "C11"
                        Case 217250
                            NomCanal = "N11"
                        Case 224250
                            NomCanal = "C12"
                    End Select

                    ' 175250..196250 gives C 6 to C 9 in steps of 7000.
                    If freq >= 175250 And freq <= 196250 Then
                        freq = freq - 175250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(6 + freq / 7000)
                            NomCanal = String.Format("C{0,2}", freq)
                        End If
                    End If

                    ' 527250..814250 is 41 steps of 7000, giving C28 to C69.
                    If freq >= 527250 And freq <= 814250 Then
                        freq = freq - 527250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(28 + freq / 7000)
                            NomCanal = String.Format("C{0,2}", freq)
                        End If
                    End If
                Case "UK"
                    ' Only 45000..219750 is named for the UK. Other frequencies, including the
                    ' plan's slots 21..69, get an empty label.
                    If freq >= 45000 And freq <= 219750 Then
                        Select Case freq
                            Case 45000
                                NomCanal = "B1 "
                            Case 51750
                                NomCanal = "B2 "
                            Case 56750
                                NomCanal = "B3 "
                            Case 61750
                                NomCanal = "B4 "
                            Case 66750
                                NomCanal = "B5 "
                        End Select

                        ' B 6 to B14 in steps of 5000; for example, 184750 gives 5000, then 6 + 1
                        ' = 7, then "B 7".
                        If freq >= 179750 And freq <= 219750 Then
                            freq = freq - 179750
                            If freq Mod 5000 = 0 Then
                                freq = CInt(6 + freq / 5000)
                                NomCanal = String.Format("B{0,2}", freq)
                            End If
                        End If
                    End If
                Case "Italia"
                    Select Case freq
                        Case 48250
                            NomCanal = "E2 "
                        Case 55250
                            NomCanal = "E3 "
                        Case 62250
                            NomCanal = "E4 "
                        Case 175250
                            NomCanal = "E5 "
                        Case 182250
                            NomCanal = "E6 "
                        Case 189250
                            NomCanal = "E7 "
                        Case 196250
                            NomCanal = "E8 "
                        Case 203250
                            NomCanal = "E9 "
                        Case 210250
                            NomCanal = "E10"
                        Case 217250
                            NomCanal = "E11"
                        Case 224250
                            NomCanal = "E12"
                        Case 53750
                            NomCanal = "A  "
                        Case 82250
                            NomCanal = "C  "
                        Case 183750
                            NomCanal = "E  "
                        Case 192250
                            NomCanal = "F  "
                        Case 201250
                            NomCanal = "G  "
                        Case 231250
                            NomCanal = "S11"
                        Case 238250
                            NomCanal = "S12"
                        Case 247250
                            NomCanal = "S13"
                    End Select

                    ' Overrides the name for the slots whose frequencies duplicate E4, E5 and E10
                    ' (see the Italia plan). The result therefore depends on the NoCanal left by
                    ' ChercheCanal.
                    Select Case NoCanal
                        Case 14
                            NomCanal = "B  "
                        Case 16
                            NomCanal = "D  "
                        Case 20
                            NomCanal = "H  "
                    End Select

                    ' S 3 to S10. Exit Sub keeps a range name from being replaced by the tests
                    ' below.
                    If freq >= 119250 And freq <= 168250 Then
                        freq = freq - 119250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(3 + freq / 7000)
                            NomCanal = String.Format("S{0,2}", freq)
                            Exit Sub
                        End If
                    End If

                    If freq >= 252250 And freq <= 294250 Then
                        freq = freq - 252250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(14 + freq / 7000)
                            NomCanal = String.Format("S{0,2}", freq)
                            Exit Sub
                        End If
                    End If

                    ' Unlike the shared European case, there is no upper bound here, so every 8000
                    ' step from 471250 upward is named E21 and beyond.
                    If freq >= 471250 Then
                        freq = freq - 471250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(21 + freq / 8000)
                            NomCanal = String.Format("E{0,2}", freq)
                            Exit Sub
                        End If
                    End If

                Case "Europe", "Europe cable", "France", "France cable"
                    ' France's own L channels are tested before the shared ranges so that they
                    ' take precedence. For example, 184000 gives 8000, then 5 + 1 = 6, then "L 6".
                    If Pays = "France" Then
                        If freq = 55750 Then NomCanal = "L02" : Exit Sub
                        If freq = 60500 Then NomCanal = "L03" : Exit Sub
                        If freq = 63750 Then NomCanal = "L04" : Exit Sub
                        If freq >= 176000 And freq <= 216000 Then
                            freq = freq - 176000
                            If freq Mod 8000 = 0 Then
                                freq = CInt(5 + freq / 8000)
                                NomCanal = String.Format("L{0,2}", freq)
                                Exit Sub
                            End If
                        End If
                    End If
                    If freq >= 48250 And freq <= 62250 Then
                        freq = freq - 48250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(2 + freq / 7000)
                            NomCanal = String.Format("E{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                    ' 112250..168250 is 8 steps of 7000, giving S 2 to S10.
                    If freq >= 112250 And freq <= 168250 Then
                        freq = freq - 112250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(2 + freq / 7000)
                            NomCanal = String.Format("S{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                    ' 175250..224250 is 7 steps of 7000, giving E 5 to E12.
                    If freq >= 175250 And freq <= 224250 Then
                        freq = freq - 175250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(5 + freq / 7000)
                            NomCanal = String.Format("E{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                    If freq >= 231250 And freq <= 294250 Then
                        freq = freq - 231250
                        If freq Mod 7000 = 0 Then
                            freq = CInt(11 + freq / 7000)
                            NomCanal = String.Format("S{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                    ' 303250..463250 is 20 steps of 8000, giving S21 to S41.
                    If freq >= 303250 And freq <= 463250 Then
                        freq = freq - 303250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(21 + freq / 8000)
                            NomCanal = String.Format("S{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                    ' 471250..855250 is 48 steps of 8000, giving E21 to E69, which matches slots
                    ' 21..69 of the plan.
                    If freq >= 471250 And freq <= 855250 Then
                        freq = freq - 471250
                        If freq Mod 8000 = 0 Then
                            freq = CInt(21 + freq / 8000)
                            NomCanal = String.Format("E{0,2}", freq)
                            Exit Sub
                        End If
                    End If
                Case "German cable"
                    ' The label is freq in thousands; for example, 122000 gives "D122". A value
                    ' that is not a multiple of 1000 gets a decimal part written with the current
                    ' culture's separator.
                    NomCanal = "D" + (freq / 1000).ToString
            End Select
        End If
    End Sub

End Module
