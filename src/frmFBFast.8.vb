' Computes a weighted total for the current play record. It reads one record from the play file,
' counts how many of its twenty ball-carrier fields hold each value 1 to 5, and multiplies each
' count by a rating read from the stats XML. GlobalBritero.PlayType picks which rating element is
' read. GlobalBritero.OffenseNumber maps each value 1 to 5 to a player entry. PlayBritero.PlayNum
' must name an open file, and PlayCurrentRecord must be a valid record, before the call.
Imports System.Xml

Partial Public Class frmFBFast
    Inherits Form

    ''' <summary>
    ''' No return type is declared, so the Short total comes back boxed as Object.
    ''' </summary>
    Public Function ChangeThrow()
        Dim DefRating As Short
        Dim I As Short
        ' Bounds run 0 to 5 in each dimension. Column 0 holds carrier counts, column 1 holds
        ' adjusted ratings and column 2 holds locations. Row 0 collects carriers with value 0,
        ' which the final sum skips.
        Dim DefBreaking(5, 5) As Short
        ' Loads record PlayCurrentRecord into PlayBritero.Pla. The counts and locations below read
        ' that record, so this must come first.
        FileGet(PlayBritero.PlayNum, PlayBritero.Pla, PlayBritero.PlayCurrentRecord)
        ' Each BallCarrier field is used directly as a row index. A value outside 0 to 5 throws
        ' IndexOutOfRangeException. Example: if eight fields are 1 and four are 2, then
        ' DefBreaking(1, 0) = 8 and DefBreaking(2, 0) = 4.
        DefBreaking(PlayBritero.Pla.BallCarrier1, 0) = DefBreaking(PlayBritero.Pla.BallCarrier1, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier2, 0) = DefBreaking(PlayBritero.Pla.BallCarrier2, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier3, 0) = DefBreaking(PlayBritero.Pla.BallCarrier3, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier4, 0) = DefBreaking(PlayBritero.Pla.BallCarrier4, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier5, 0) = DefBreaking(PlayBritero.Pla.BallCarrier5, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier6, 0) = DefBreaking(PlayBritero.Pla.BallCarrier6, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier7, 0) = DefBreaking(PlayBritero.Pla.BallCarrier7, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier8, 0) = DefBreaking(PlayBritero.Pla.BallCarrier8, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier9, 0) = DefBreaking(PlayBritero.Pla.BallCarrier9, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier10, 0) = DefBreaking(PlayBritero.Pla.BallCarrier10, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier11, 0) = DefBreaking(PlayBritero.Pla.BallCarrier11, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier12, 0) = DefBreaking(PlayBritero.Pla.BallCarrier12, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier13, 0) = DefBreaking(PlayBritero.Pla.BallCarrier13, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier14, 0) = DefBreaking(PlayBritero.Pla.BallCarrier14, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier15, 0) = DefBreaking(PlayBritero.Pla.BallCarrier15, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier16, 0) = DefBreaking(PlayBritero.Pla.BallCarrier16, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier17, 0) = DefBreaking(PlayBritero.Pla.BallCarrier17, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier18, 0) = DefBreaking(PlayBritero.Pla.BallCarrier18, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier19, 0) = DefBreaking(PlayBritero.Pla.BallCarrier19, 0) + 1
        DefBreaking(PlayBritero.Pla.BallCarrier20, 0) = DefBreaking(PlayBritero.Pla.BallCarrier20, 0) + 1
        DefBreaking(1, 2) = PlayBritero.Pla.Location1SE
        DefBreaking(2, 2) = PlayBritero.Pla.Location2FL
        DefBreaking(3, 2) = PlayBritero.Pla.Location1TE
        DefBreaking(4, 2) = PlayBritero.Pla.Location2FB
        DefBreaking(5, 2) = PlayBritero.Pla.Location2HB
        ' Only "S", "M" and "L" fill column 1. Any other play type leaves every rating at 0, so
        ' the function returns 0.
        Select Case GlobalBritero.PlayType
            Case "S"
                ' XPath positions are 1-based, so OffenseNumber values must start at 1. A missing
                ' player node makes SelectSingleNode return Nothing, and InnerText then throws.
                ' Val of empty text is 0, which gives a rating of -5. Example: RatC of 7 becomes
                ' 2.
                DefBreaking(1, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatC").InnerText.Trim) - 5)
                DefBreaking(2, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatC").InnerText.Trim) - 5)
                DefBreaking(3, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatC").InnerText.Trim) - 5)
                DefBreaking(4, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatC").InnerText.Trim) - 5)
                DefBreaking(5, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatC").InnerText.Trim) - 5)
            Case "M"
                DefBreaking(1, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatD").InnerText.Trim) - 5)
                DefBreaking(2, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatD").InnerText.Trim) - 5)
                DefBreaking(3, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatD").InnerText.Trim) - 5)
                DefBreaking(4, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatD").InnerText.Trim) - 5)
                DefBreaking(5, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatD").InnerText.Trim) - 5)
            Case "L"
                DefBreaking(1, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(1) & "]/RatE").InnerText.Trim) - 5)
                DefBreaking(2, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(2) & "]/RatE").InnerText.Trim) - 5)
                DefBreaking(3, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(3) & "]/RatE").InnerText.Trim) - 5)
                DefBreaking(4, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(4) & "]/RatE").InnerText.Trim) - 5)
                DefBreaking(5, 1) = CShort(Val(xmlStats.SelectSingleNode("/STATSDATA/PLAYERDATA/PLAYER[" & GlobalBritero.OffenseNumber(5) & "]/RatE").InnerText.Trim) - 5)
        End Select
        For I = 0 To 10
        Next
        ' The total is the sum of count times rating for rows 1 to 5. With counts 8 and 4 and
        ' ratings 2 and -1, it is 8*2 + 4*(-1) = 12.
        For I = 1 To 5
            ' The conversion to Short throws OverflowException if the running sum leaves the range
            ' -32768 to 32767.
            DefRating = CType(DefRating + (DefBreaking(I, 0) * DefBreaking(I, 1)), Short)
        Next
        ' DefRating starts at 0 because local numeric variables default to zero, so the sum needs
        ' no explicit reset.
        Return DefRating

    End Function
End Class
