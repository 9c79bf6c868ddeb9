' Maps a free-text stat label to a numeric stat code through one long case-insensitive chain of
' exact string comparisons, and returns 0 for anything it does not recognise. A recognised label
' also updates two pieces of form-level state shared with the rest of the partial class. The label
' as given is appended as a new line to the txtFoundLabels text box, and the matching entry of
' StatsFound is set to True. Nothing here clears either one, so results build up across calls.
Partial Public Class frmNameImporter
    Inherits System.Windows.Forms.Form

    Private Function FindStatsNumberValue(ByVal s As String) As Short
        ' Starts at 0, the Short default. It stays 0 when no branch matches, which is both the
        ' "unrecognised" result the caller sees and the signal that skips the recording step at
        ' the end.
        Dim statNum As Short
        ' Uppercasing lets "pass yds", "Pass Yds" and "PASS YDS" all match the same branch. There
        ' is no trimming, though, so " PASS YDS" or a trailing space fails. Inner spacing must
        ' also match a listed spelling exactly: "PASS  YDS" with two spaces returns 0, and only
        ' aliases written out, such as "POS1" beside "POS 1", are accepted.
        Dim un As String = UCase(s)

        ' Every test is whole-string equality, so "TEAM" here does not capture longer labels such
        ' as "TEAM GAMES" or "TEAM RUN ATT". If a label were listed in two branches, the earlier
        ' one would win.
        If un = "LAST" Then
            statNum = 1
        ElseIf un = "FIRST" Then
            statNum = 2
        ElseIf un = "FIRST INITIAL" Then
            ' 99 sits outside the run of identity codes 1 to 9 that surrounds it.
            statNum = 99
        ElseIf un = "TEAM" Then
            statNum = 3
        ElseIf un = "G" Or un = "GAMES" Then
            statNum = 4
        ElseIf un = "GS" Or un = "GAMES STARTED" Then
            statNum = 5
        ElseIf un = "AGE" Then
            statNum = 6
        ElseIf un = "DOB" Or un = "BIRTHDAY" Or un = "DOBYEAR" Or un = "DOB YEAR" Then
            statNum = 7
        ElseIf un = "UNIFORM" Or un = "UNI" Then
            statNum = 8
        ElseIf un = "POS" Or un = "POSITION" Or un = "POS 1" Or un = "POS1" Then
            statNum = 9
        ElseIf un = "POS 2" Or un = "POS2" Then
            statNum = 182
        ElseIf un = "EXP" Or un = "EXPERIENCE" Then
            statNum = 181
        ElseIf un = "DOBMO" Or un = "DOBMONTH" Or un = "DOB MONTH" Then
            statNum = 183
        ElseIf un = "DOBDAY" Or un = "DOBD" Or un = "DOB DAY" Then
            statNum = 184
        ElseIf un = "POS 3" Or un = "POS3" Then
            statNum = 185
        ElseIf un = "HEIGHT" Then
            statNum = 186
        ElseIf un = "WEIGHT" Then
            statNum = 187
        ElseIf un = "SALARY" Then
            statNum = 188
        ElseIf un = "RUN ATT" Or un = "RUN ATTEMPTS" Or un = "RUSHES" Or un = "RUSH ATT" Then
            statNum = 10
        ElseIf un = "RUN YDS" Or un = "RUN YARDS" Or un = "RUSH YDS" Or un = "RUSH YARDS" Then
            statNum = 11
        ElseIf un = "RUN LONG" Or un = "RUN LNG" Or un = "RUSH LNG" Or un = "RUSH LONG" Then
            statNum = 12
        ElseIf un = "RUN TDS" Or un = "RUSH TDS" Then
            statNum = 13
        ElseIf un = "RUN BIG" Or un = "RUN 20+" Or un = "RUSH 20+" Then
            statNum = 14
        ElseIf un = "RUN 40+" Or un = "RUSH 40+" Then
            statNum = 15
        ElseIf un = "RUN YAC" Then
            statNum = 16
        ElseIf un = "RUN BROKEN" Then
            statNum = 17
        ElseIf un = "RUN YBC" Then
            statNum = 18
        ElseIf un = "PASS ATT" Or un = "PASS ATTEMPTS" Or un = "PASSES" Then
            statNum = 20
        ElseIf un = "PASS COMP" Or un = "PASS COMPLETES" Or un = "PASS COMPLETIONS" Or un = "PASS CMP" Then
            statNum = 21
        ElseIf un = "PASS YDS" Or un = "PASS YARDS" Or un = "PASSING YARDS" Then
            statNum = 22
        ElseIf un = "PASS TDS" Or un = "PASS TD" Then
            statNum = 23
        ElseIf un = "PASS INT" Or un = "PASS INTERCEPTIONS" Or un = "PASS INTS" Then
            statNum = 24
        ElseIf un = "PASS LONG" Or un = "PASS LNG" Then
            statNum = 25
        ElseIf un = "PASS SACKED" Or un = "PASS SACK" Or un = "SACKED" Then
            statNum = 26
        ElseIf un = "PASS RATE" Or un = "PASS RATING" Or un = "QB RATING" Or un = "PASSER RATING" Or un = "PASS RAT" Then
            statNum = 27
        ElseIf un = "PASS SMALL" Or un = "PASS 20+" Then
            statNum = 28
        ElseIf un = "PASS BIG" Or un = "PASS 40+" Then
            statNum = 29
        ElseIf un = "REC" Or un = "RECEPTIONS" Then
            statNum = 40
        ElseIf un = "REC YDS" Or un = "REC YARDS" Then
            statNum = 41
        ElseIf un = "REC LNG" Or un = "REC LONG" Then
            statNum = 42
        ElseIf un = "REC TDS" Then
            statNum = 43
        ElseIf un = "REC BIG" Or un = "REC 40+" Then
            statNum = 44
        ElseIf un = "REC YAC" Then
            statNum = 45
        ElseIf un = "REC TARGETS" Then
            statNum = 46
        ElseIf un = "REC BROKEN" Then
            statNum = 47
        ElseIf un = "REC DROPS" Then
            statNum = 48
        ElseIf un = "PUNT" Or un = "PUNTS" Then
            statNum = 50
        ElseIf un = "PUNT YDS" Or un = "PUNT YARDS" Then
            statNum = 51
        ElseIf un = "PUNT LNG" Or un = "PUNT LONG" Then
            statNum = 52
        ElseIf un = "PUNT BLK" Or un = "PUNT BLOCK" Or un = "PUNT BLOCKED" Or un = "PUNTS BLOCKED" Then
            statNum = 53
        ElseIf un = "PUNT TB" Or un = "TOUCHBACKS" Then
            statNum = 54
        ElseIf un = "PUNT <20" Or un = "PUNT IN20" Then
            statNum = 55
        ElseIf un = "PUNT OPP RET" Or un = "PUNT OPP RETURNS" Then
            statNum = 56
        ElseIf un = "PUNT OPP RET YDS" Or un = "PUNT OPP RETURN YARDS" Then
            statNum = 57
        ElseIf un = "PUNT AVG" Then
            statNum = 58
        ElseIf un = "PUNT FC" Then
            statNum = 59
        ElseIf un = "FG ATT" Then
            statNum = 60
        ElseIf un = "FG MADE" Then
            statNum = 61
        ElseIf un = "FG LNG" Or un = "FG LONG" Then
            statNum = 62
        ElseIf un = "FG 0-19 A" Or un = "FG <20 ATT" Or un = "FG <20 A" Then
            statNum = 63
        ElseIf un = "FG 0-19 M" Or un = "FG <20 MADE" Or un = "FG <20 M" Then
            statNum = 64
        ElseIf un = "FG 20-29 A" Or un = "FG <30 ATT" Or un = "FG <30 A" Then
            statNum = 65
        ElseIf un = "FG 20-29 M" Or un = "FG <30 MADE" Or un = "FG <30 M" Then
            statNum = 66
        ElseIf un = "FG 30-39 A" Or un = "FG <40 ATT" Or un = "FG <40 A" Then
            statNum = 67
        ElseIf un = "FG 30-39 M" Or un = "FG <40 MADE" Or un = "FG <40 M" Then
            statNum = 68
        ElseIf un = "FG 40-49 A" Or un = "FG <50 ATT" Or un = "FG <50 A" Then
            statNum = 69
        ElseIf un = "FG 40-49 M" Or un = "FG <50 MADE" Or un = "FG <50 M" Then
            statNum = 70
        ElseIf un = "FG 50+ A" Or un = "FG >50 ATT" Or un = "FG >50 A" Then
            statNum = 71
        ElseIf un = "FG 50+ M" Or un = "FG >50 MADE" Or un = "FG >50 M" Then
            statNum = 72
        ElseIf un = "FG PAT A" Or un = "FG PAT ATT" Or un = "FG XPA" Then
            statNum = 73
        ElseIf un = "FG PAT M" Or un = "FG PAT MADE" Or un = "FG XPM" Then
            statNum = 74
        ElseIf un = "FG KO" Then
            statNum = 75
        ElseIf un = "FG KO AVG" Then
            statNum = 76
        ElseIf un = "FG KO TB" Then
            statNum = 77
        ElseIf un = "FG BLK" Then
            statNum = 78
        ElseIf un = "FG KO OOB" Then
            statNum = 79
        ElseIf un = "PRET RET" Then
            statNum = 80
        ElseIf un = "PRET YDS" Or un = "PRET YARDS" Then
            statNum = 81
        ElseIf un = "PRET LNG" Or un = "PRET LONG" Then
            statNum = 82
        ElseIf un = "PRET TD" Or un = "PRET TDS" Then
            statNum = 83
        ElseIf un = "PRET FC" Then
            statNum = 84
        ElseIf un = "PRET AVG" Then
            statNum = 85
        ElseIf un = "KRET RET" Then
            statNum = 90
        ElseIf un = "KRET YDS" Or un = "KRET YARDS" Then
            statNum = 91
        ElseIf un = "KRET LNG" Or un = "KRET LONG" Then
            statNum = 92
        ElseIf un = "KRET TD" Or un = "KRET TDS" Then
            statNum = 93
        ElseIf un = "KRET AVG" Then
            statNum = 94
        ElseIf un = "DEF T" Or un = "DEF TACKLES" Then
            statNum = 100
        ElseIf un = "DEF A" Or un = "DEF ASSISTS" Then
            statNum = 101
        ElseIf un = "DEF STUFFS" Then
            statNum = 102
        ElseIf un = "DEF INT" Or un = "DEF INTERCEPTIONS" Then
            statNum = 103
        ElseIf un = "DEF INT YDS" Then
            statNum = 104
        ElseIf un = "DEF INT LNG" Or un = "DEF INT LONG" Then
            statNum = 105
        ElseIf un = "DEF INT TD" Or un = "DEF INT TDS" Then
            statNum = 106
        ElseIf un = "DEF FF" Then
            statNum = 107
        ElseIf un = "DEF FR" Then
            statNum = 108
        ElseIf un = "DEF FR TD" Or un = "DEF FR TDS" Then
            statNum = 109
        ElseIf un = "DEF SACKS" Then
            statNum = 110
        ElseIf un = "DEF PD" Then
            statNum = 111
        ElseIf un = "DEF HURRIES" Then
            statNum = 112
        ElseIf un = "DEF ST TACKLES" Then
            statNum = 113
        ElseIf un = "DEF BLITZES" Then
            statNum = 114
        ElseIf un = "DEF PASS YAC" Then
            statNum = 115
        ElseIf un = "DEF RUN YAC" Then
            statNum = 116
        ElseIf un = "FUMBLES" Or un = "FUM" Then
            statNum = 120
        ElseIf un = "TEAM GAMES" Then
            statNum = 129
        ElseIf un = "TEAM RUN ATT" Then
            statNum = 130
        ElseIf un = "TEAM RUN YDS" Then
            statNum = 131
        ElseIf un = "TEAM RUN TDS" Then
            statNum = 132
        ElseIf un = "TEAM RUN LNG" Then
            statNum = 133
        ElseIf un = "TEAM RUN BIG" Then
            statNum = 134
        ElseIf un = "TEAM PASS ATT" Then
            statNum = 135
        ElseIf un = "TEAM PASS CMP" Then
            statNum = 136
        ElseIf un = "TEAM PASS YDS" Then
            statNum = 137
        ElseIf un = "TEAM PASS TDS" Then
            statNum = 138
        ElseIf un = "TEAM PASS LNG" Then
            statNum = 139
        ElseIf un = "TEAM PASS INT" Then
            statNum = 140
        ElseIf un = "TEAM PASS BIG" Then
            statNum = 141
        ElseIf un = "TEAM PASS SACK" Then
            statNum = 142
        ElseIf un = "TEAM RUN FDS" Then
            statNum = 143
        ElseIf un = "TEAM PEN +/-" Then
            statNum = 144
        ElseIf un = "TEAM PENALTIES" Then
            statNum = 145
        ElseIf un = "TEAM TOTAL TDS" Then
            statNum = 146
        ElseIf un = "TEAM TOTAL FGS MADE" Then
            statNum = 147
        ElseIf un = "TEAM TOTAL FUMBLES" Then
            statNum = 148
        ElseIf un = "TEAM OPP KO RETURNS" Then
            statNum = 149
        ElseIf un = "TEAM DEF RUN ATT" Then
            statNum = 150
        ElseIf un = "TEAM DEF RUN YDS" Then
            statNum = 151
        ElseIf un = "TEAM DEF RUN TDS" Then
            statNum = 152
        ElseIf un = "TEAM DEF RUN LNG" Then
            statNum = 153
        ElseIf un = "TEAM DEF RUN BIG" Then
            statNum = 154
        ElseIf un = "TEAM DEF PASS ATT" Then
            statNum = 155
        ElseIf un = "TEAM DEF PASS CMP" Then
            statNum = 156
        ElseIf un = "TEAM DEF PASS YDS" Then
            statNum = 157
        ElseIf un = "TEAM DEF PASS TDS" Then
            statNum = 158
        ElseIf un = "TEAM DEF PASS LNG" Then
            statNum = 159
        ElseIf un = "TEAM DEF PASS INT" Then
            statNum = 160
        ElseIf un = "TEAM DEF PASS BIG" Then
            statNum = 161
        ElseIf un = "TEAM DEF PASS SACK" Then
            statNum = 162
        ElseIf un = "TEAM DEF RUN FDS" Then
            statNum = 163
        ElseIf un = "TEAM DEF FORCED FUMBLES" Then
            statNum = 164
        ElseIf un = "TEAM KO RET AVG" Then
            statNum = 170
        ElseIf un = "TEAM PT RET AVG" Then
            statNum = 171
        ElseIf un = "TEAM DEF KO RET AVG" Then
            statNum = 172
        ElseIf un = "TEAM DEF PT RET AVG" Then
            statNum = 173
        ElseIf un = "DRAFT" Or un = "DRAFTED" Then
            statNum = 180
        ElseIf un = "PFF SNAPS" Then
            statNum = 190
        ElseIf un = "PFF PASS RUSH" Then
            statNum = 191
        ElseIf un = "PFF PASS COVER" Then
            statNum = 192
        ElseIf un = "PFF RUN DEF" Then
            statNum = 193
        ElseIf un = "PFF PENALTIES" Then
            statNum = 194
        ElseIf un = "PFF MISSED TACKLES" Then
            statNum = 195
        ElseIf un = "PFF STOPS" Then
            statNum = 196
        ElseIf un = "PFF QB RAT AGAINST" Then
            statNum = 197
        ElseIf un = "PFF THROWN AT" Then
            statNum = 208
        ElseIf un = "PFF THROWN TO" Then
            statNum = 198
        ElseIf un = "PFF YAC" Then
            statNum = 199
        ElseIf un = "PFF DROPS" Then
            statNum = 200
        ElseIf un = "PFF BROKEN TACKLES" Then
            statNum = 201
        ElseIf un = "PFF PASS BLOCK" Then
            statNum = 202
        ElseIf un = "PFF SCREEN BLOCK" Then
            statNum = 203
        ElseIf un = "PFF RUN BLOCK" Then
            statNum = 204
        ElseIf un = "PFF SACKS ALLOWED" Then
            statNum = 205
        ElseIf un = "PFF HURRIES ALLOWED" Then
            statNum = 206
        ElseIf un = "PFF RUN YAC" Then
            statNum = 207
        ElseIf un = "PFF POS" Then
            statNum = 209
        ElseIf un = "PFF ST SNAP PCT" Then
            statNum = 210
        ElseIf un = "PFF OFF PASS SNAPS" Then
            statNum = 211
        ElseIf un = "PFF OFF RUN SNAPS" Then
            statNum = 212
        ElseIf un = "PFF DEF PASS SNAPS" Then
            statNum = 213
        ElseIf un = "PFF DEF RUN SNAPS" Then
            statNum = 214
        ElseIf un = "PFF DEF PASS COVER SNAPS" Then
            statNum = 215
        ElseIf un = "RETROID" Or un = "RETROID2018" Then
            statNum = 189
        End If

        ' Recording happens only for recognised labels, so an unknown label leaves both the text
        ' box and StatsFound untouched.
        If statNum <> 0 Then
            With txtFoundLabels
                ' Appends the original s, not the uppercased copy, so the list shows the caller's
                ' own casing. Each call appends again, so a label passed twice appears twice.
                .Text = .Text & s & vbCrLf
            End With
            ' StatsFound must accept every index this method can produce, from 1 up to 215,
            ' including 99. Setting an entry to True again is harmless, and nothing in this method
            ' ever sets one back to False.
            StatsFound(statNum) = True
        End If

        ' Returns 0 for an unrecognised label. Any nonzero value is one of the codes assigned
        ' above, and its StatsFound entry has just been marked.
        Return statNum

    End Function

End Class
