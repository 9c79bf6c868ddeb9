' Loads one play record from a random-access file and copies the part selected by the current D20
' value into the form's shared fields. Callers must have the play file open under PlayNum, with
' PlayCurrentRecord and D20 set, before calling MoveOffense. Every value read goes into form-level
' variables rather than return values. Later code then reads OffPlayer, OffRating, AttackedZone,
' DefRating, Carrier and OZone from those shared fields.
Partial Public Class frmFBFast

    Sub MoveOffense()
        ' FileGet fills the Pla structure from the record numbered PlayCurrentRecord in the file
        ' opened as PlayNum, so record layout must match Pla's structure exactly or every field
        ' below reads shifted data.
        FileGet(PlayNum, Pla, PlayCurrentRecord)

        ' These three values are set before the Select and do not depend on the roll.
        ' IntendedReceiver always comes from BallCarrier1, even when D20 picks a different carrier
        ' below.
        PlayType = Pla.PlayType
        IntendedReceiver = Pla.BallCarrier1
        BeginS = Pla.Line1

        ' D20 chooses one of twenty parallel column sets in the record. For example, D20 = 7
        ' copies OffPlayer7, OffRating7, DefPlayer7, DefRating7 and BallCarrier7. A value outside
        ' 1 to 20 matches no case, so the five fields keep whatever an earlier call left in them.
        Select Case D20

            Case 1
                OffPlayer = Pla.OffPlayer1
                OffRating = Pla.OffRating1
                ' Each case stores the DefPlayer column into AttackedZone and the DefRating column
                ' into DefRating, and keeps the same pairing for all twenty sets.
                AttackedZone = Pla.DefPlayer1
                DefRating = Pla.DefRating1
                ' Carrier can differ from IntendedReceiver whenever the selected set's BallCarrier
                ' value differs from BallCarrier1.
                Carrier = Pla.BallCarrier1

            Case 2
                OffPlayer = Pla.OffPlayer2
                OffRating = Pla.OffRating2
                AttackedZone = Pla.DefPlayer2
                DefRating = Pla.DefRating2
                Carrier = Pla.BallCarrier2

            Case 3
                OffPlayer = Pla.OffPlayer3
                OffRating = Pla.OffRating3
                AttackedZone = Pla.DefPlayer3
                DefRating = Pla.DefRating3
                Carrier = Pla.BallCarrier3

            Case 4
                OffPlayer = Pla.OffPlayer4
                OffRating = Pla.OffRating4
                AttackedZone = Pla.DefPlayer4
                DefRating = Pla.DefRating4
                Carrier = Pla.BallCarrier4

            Case 5
                OffPlayer = Pla.OffPlayer5
                OffRating = Pla.OffRating5
                AttackedZone = Pla.DefPlayer5
                DefRating = Pla.DefRating5
                Carrier = Pla.BallCarrier5

            Case 6
                OffPlayer = Pla.OffPlayer6
                OffRating = Pla.OffRating6
                AttackedZone = Pla.DefPlayer6
                DefRating = Pla.DefRating6
                Carrier = Pla.BallCarrier6

            Case 7
                OffPlayer = Pla.OffPlayer7
                OffRating = Pla.OffRating7
                AttackedZone = Pla.DefPlayer7
                DefRating = Pla.DefRating7
                Carrier = Pla.BallCarrier7

            Case 8
                OffPlayer = Pla.OffPlayer8
                OffRating = Pla.OffRating8
                AttackedZone = Pla.DefPlayer8
                DefRating = Pla.DefRating8
                Carrier = Pla.BallCarrier8

            Case 9
                OffPlayer = Pla.OffPlayer9
                OffRating = Pla.OffRating9
                AttackedZone = Pla.DefPlayer9
                DefRating = Pla.DefRating9
                Carrier = Pla.BallCarrier9

            Case 10
                OffPlayer = Pla.OffPlayer10
                OffRating = Pla.OffRating10
                AttackedZone = Pla.DefPlayer10
                DefRating = Pla.DefRating10
                Carrier = Pla.BallCarrier10

            Case 11
                OffPlayer = Pla.OffPlayer11
                OffRating = Pla.OffRating11
                AttackedZone = Pla.DefPlayer11
                DefRating = Pla.DefRating11
                Carrier = Pla.BallCarrier11

            Case 12
                OffPlayer = Pla.OffPlayer12
                OffRating = Pla.OffRating12
                AttackedZone = Pla.DefPlayer12
                DefRating = Pla.DefRating12
                Carrier = Pla.BallCarrier12

            Case 13
                OffPlayer = Pla.OffPlayer13
                OffRating = Pla.OffRating13
                AttackedZone = Pla.DefPlayer13
                DefRating = Pla.DefRating13
                Carrier = Pla.BallCarrier13

            Case 14
                OffPlayer = Pla.OffPlayer14
                OffRating = Pla.OffRating14
                AttackedZone = Pla.DefPlayer14
                DefRating = Pla.DefRating14
                Carrier = Pla.BallCarrier14

            Case 15
                OffPlayer = Pla.OffPlayer15
                OffRating = Pla.OffRating15
                AttackedZone = Pla.DefPlayer15
                DefRating = Pla.DefRating15
                Carrier = Pla.BallCarrier15

            Case 16
                OffPlayer = Pla.OffPlayer16
                OffRating = Pla.OffRating16
                AttackedZone = Pla.DefPlayer16
                DefRating = Pla.DefRating16
                Carrier = Pla.BallCarrier16

            Case 17
                OffPlayer = Pla.OffPlayer17
                OffRating = Pla.OffRating17
                AttackedZone = Pla.DefPlayer17
                DefRating = Pla.DefRating17
                Carrier = Pla.BallCarrier17

            Case 18
                OffPlayer = Pla.OffPlayer18
                OffRating = Pla.OffRating18
                AttackedZone = Pla.DefPlayer18
                DefRating = Pla.DefRating18
                Carrier = Pla.BallCarrier18

            Case 19
                OffPlayer = Pla.OffPlayer19
                OffRating = Pla.OffRating19
                AttackedZone = Pla.DefPlayer19
                DefRating = Pla.DefRating19
                Carrier = Pla.BallCarrier19

            Case 20
                OffPlayer = Pla.OffPlayer20
                OffRating = Pla.OffRating20
                AttackedZone = Pla.DefPlayer20
                DefRating = Pla.DefRating20
                Carrier = Pla.BallCarrier20

        End Select

        ' OZone is filled after the Select regardless of D20, in the fixed index order QB, SE, FL,
        ' TE, FB, HB. Any code that reads OZone by index depends on this order, and the array
        ' needs at least six slots.
        OZone(0) = Pla.Location2QB
        OZone(1) = Pla.Location2SE
        OZone(2) = Pla.Location2FL
        OZone(3) = Pla.Location2TE
        OZone(4) = Pla.Location2FB
        OZone(5) = Pla.Location2HB
    End Sub

End Class
