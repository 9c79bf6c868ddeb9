Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Public Class frmFBFast
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills all four tables for both coaches from DEFENSEDATA entries 1 to 3. A missing node stops
    ''' the method with an exception, which leaves earlier cells already overwritten and later ones
    ''' holding their previous values.
    ''' </summary>
    Public Sub SetDefCoachArrays()
        ' XPath positions are 1-based, so DEFENSEDATA[i] for i = 1 to 3 reads the first three
        ' DEFENSEDATA elements, and i doubles as the situation index.
        For i As Short = 1 To 3
            ' SelectSingleNode returns Nothing when the element is absent, and reading InnerText
            ' then throws. Val reads only the leading number and gives 0 for text that does not
            ' start with one, so "7x" stores 7 and "" stores 0. The Double result is narrowed to
            ' Short under Option Strict Off, so 2.5 becomes 2 and 3.5 becomes 4. Anything outside
            ' -32768 to 32767 throws OverflowException.
            DefVForm(1, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34").InnerText.Trim)
            ' The first index follows the order F34, F43, SHORT, NICKEL, DIME, running 1 to 5 in
            ' every formation block below. A new formation tag therefore needs the same first
            ' index in each block, for both coaches and all five third-index slots.
            DefVForm(2, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43").InnerText.Trim)
            ' XPath tag names are case-sensitive, so an element written as Short or short does not
            ' match SHORT. SelectSingleNode then returns Nothing, and the read throws.
            DefVForm(3, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/SHORT").InnerText.Trim)
            ' When one DEFENSEDATA holds two NICKEL children, SelectSingleNode returns the first
            ' in document order and the second is never read.
            DefVForm(4, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/NICKEL").InnerText.Trim)
            ' InnerText joins the text of all descendants, so a DIME element holding the child
            ' texts 1 and 2 reads as "12" and stores 12. A leading minus sign is kept, so "-3"
            ' stores -3.
            DefVForm(5, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/DIME").InnerText.Trim)
            ' The home coach is read from xmlHCoach with the same paths as the visiting reads
            ' above. Both documents must already be loaded, because a document field that is
            ' Nothing throws on its first read. Visiting reads come first, so a missing home F34
            ' in the third DEFENSEDATA leaves situations 1 and 2 fully refreshed and DefVForm(1 to
            ' 5, 3, 0) already updated, while every later cell for situation 3 keeps its old
            ' value.
            DefHForm(1, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34").InnerText.Trim)
            ' The & operator turns the Short counter into its decimal text, so for i = 2 the path
            ' is /COACHDATA/DEFENSEDATA[2]/F43. Each path starts at the document root, so every
            ' read searches from the top of the document again.
            DefHForm(2, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43").InnerText.Trim)
            DefHForm(3, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/SHORT").InnerText.Trim)
            DefHForm(4, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/NICKEL").InnerText.Trim)
            ' Val also skips spaces inside the text, so "1 2" stores 12. It reads the &H and &O
            ' prefixes too, so "&H10" stores 16 rather than 0.
            DefHForm(5, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/DIME").InnerText.Trim)
            'DefForm array - [0] = normal, [1]=rubber, [2]=lead, [3]=red, [4]=black
            DefVForm(1, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/A34").InnerText.Trim)
            ' A variant keeps the same first and second index as its normal value and changes only
            ' the third index, so DefVForm(3, 2, 1) holds ASHORT from the second DEFENSEDATA.
            DefVForm(2, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/A43").InnerText.Trim)
            DefVForm(3, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ASHORT").InnerText.Trim)
            DefVForm(4, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ANICKEL").InnerText.Trim)
            DefVForm(5, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ADIME").InnerText.Trim)
            ' Variant 1 reads tags with an A prefix and variant 2 reads tags with a B prefix, for
            ' formations and coverages alike.
            DefVForm(1, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/B34").InnerText.Trim)
            ' The order of the reads differs from the table layout. Both visiting variant sets are
            ' read before either home variant set, so a missing BSHORT here leaves the home
            ' variant cells for this situation untouched, while the visiting variant 1 cells
            ' already hold new values.
            DefVForm(2, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/B43").InnerText.Trim)
            DefVForm(3, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BSHORT").InnerText.Trim)
            DefVForm(4, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BNICKEL").InnerText.Trim)
            DefVForm(5, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BDIME").InnerText.Trim)

            ' The home variant block reads the A tags and then the B tags, without the blank line
            ' that splits the visiting block, and it fills third indexes 1 and 2 in that order.
            DefHForm(1, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/A34").InnerText.Trim)
            DefHForm(2, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/A43").InnerText.Trim)
            DefHForm(3, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ASHORT").InnerText.Trim)
            DefHForm(4, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ANICKEL").InnerText.Trim)
            DefHForm(5, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ADIME").InnerText.Trim)
            DefHForm(1, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/B34").InnerText.Trim)
            DefHForm(2, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/B43").InnerText.Trim)
            DefHForm(3, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BSHORT").InnerText.Trim)
            DefHForm(4, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BNICKEL").InnerText.Trim)
            DefHForm(5, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BDIME").InnerText.Trim)
            'Now Colored versions
            DefVForm(1, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34RED").InnerText.Trim)
            ' Third index 3 takes the RED tags and third index 4 takes the BLK tags, for
            ' formations and coverages alike.
            DefVForm(2, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43RED").InnerText.Trim)
            ' Colored formation tags carry an F prefix on every formation. So these tags are
            ' FSHORTRED, FNICKELRED and FDIMERED, although the normal short, nickel and dime tags
            ' have no F. Colored coverage tags have no prefix, only the RED or BLK suffix.
            DefVForm(3, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FSHORTRED").InnerText.Trim)
            DefVForm(4, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FNICKELRED").InnerText.Trim)
            DefVForm(5, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FDIMERED").InnerText.Trim)
            ' The BLK formation tags keep the same F prefix on every formation as the RED tags, so
            ' FDIMEBLK fills DefVForm(5, i, 4).
            DefVForm(1, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34BLK").InnerText.Trim)
            DefVForm(2, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43BLK").InnerText.Trim)
            DefVForm(3, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FSHORTBLK").InnerText.Trim)
            DefVForm(4, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FNICKELBLK").InnerText.Trim)
            DefVForm(5, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FDIMEBLK").InnerText.Trim)

            ' The home colored formation reads mirror the visiting ones in both order and tag
            ' names. A change to one of these tags means a change to the matching visiting line as
            ' well.
            DefHForm(1, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34RED").InnerText.Trim)
            DefHForm(2, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43RED").InnerText.Trim)
            DefHForm(3, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FSHORTRED").InnerText.Trim)
            DefHForm(4, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FNICKELRED").InnerText.Trim)
            DefHForm(5, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FDIMERED").InnerText.Trim)
            DefHForm(1, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F34BLK").InnerText.Trim)
            DefHForm(2, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/F43BLK").InnerText.Trim)
            DefHForm(3, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FSHORTBLK").InnerText.Trim)
            DefHForm(4, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FNICKELBLK").InnerText.Trim)
            DefHForm(5, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/FDIMEBLK").InnerText.Trim)

            '================================================
            'DefCov arrays {normal, rubber, lead, red, black}
            DefVCov(1, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONE").InnerText.Trim)
            ' The coverage tables use first indexes 1 to 4 in the order ZONE, MAN, COMBO, PREVENT.
            ' That is one fewer than the formation tables, while the third index uses the same
            ' five slots 0 to 4.
            DefVCov(2, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MAN").InnerText.Trim)
            DefVCov(3, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBO").InnerText.Trim)
            DefVCov(4, i, 0) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENT").InnerText.Trim)
            ' The A and B prefixes go straight onto the coverage name, so AZONE fills DefVCov(1,
            ' i, 1) and BPREVENT fills DefVCov(4, i, 2).
            DefVCov(1, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/AZONE").InnerText.Trim)
            DefVCov(2, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/AMAN").InnerText.Trim)
            DefVCov(3, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ACOMBO").InnerText.Trim)
            DefVCov(4, i, 1) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/APREVENT").InnerText.Trim)
            DefVCov(1, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BZONE").InnerText.Trim)
            DefVCov(2, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BMAN").InnerText.Trim)
            DefVCov(3, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BCOMBO").InnerText.Trim)
            DefVCov(4, i, 2) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BPREVENT").InnerText.Trim)
            ' Coverage reads begin only after every formation cell for both coaches in this
            ' situation has been written. A missing ZONERED therefore throws after all formation
            ' slots for situation i are already refreshed, and leaves the home coverage cells
            ' untouched.
            DefVCov(1, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONERED").InnerText.Trim)
            DefVCov(2, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MANRED").InnerText.Trim)
            DefVCov(3, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBORED").InnerText.Trim)
            DefVCov(4, i, 3) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENTRED").InnerText.Trim)
            ' The last visiting read for each situation is PREVENTBLK, which fills DefVCov(4, i,
            ' 4).
            DefVCov(1, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONEBLK").InnerText.Trim)
            DefVCov(2, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MANBLK").InnerText.Trim)
            DefVCov(3, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBOBLK").InnerText.Trim)
            DefVCov(4, i, 4) = Val(xmlVCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENTBLK").InnerText.Trim)

            ' These are the same tag names as the visiting coverage block. A renamed tag must be
            ' changed in both blocks, and the same holds for the two formation blocks.
            DefHCov(1, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONE").InnerText.Trim)
            DefHCov(2, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MAN").InnerText.Trim)
            DefHCov(3, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBO").InnerText.Trim)
            ' The Val conversion and the Short narrowing apply to coverage values just as they do
            ' to formations, so a PREVENT text of "2.5" stores 2.
            DefHCov(4, i, 0) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENT").InnerText.Trim)
            DefHCov(1, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/AZONE").InnerText.Trim)
            DefHCov(2, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/AMAN").InnerText.Trim)
            DefHCov(3, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ACOMBO").InnerText.Trim)
            DefHCov(4, i, 1) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/APREVENT").InnerText.Trim)
            DefHCov(1, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BZONE").InnerText.Trim)
            DefHCov(2, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BMAN").InnerText.Trim)
            DefHCov(3, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BCOMBO").InnerText.Trim)
            DefHCov(4, i, 2) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/BPREVENT").InnerText.Trim)
            ' Colored home coverage reads use only the RED or BLK suffix, matching the visiting
            ' block line for line.
            DefHCov(1, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONERED").InnerText.Trim)
            DefHCov(2, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MANRED").InnerText.Trim)
            DefHCov(3, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBORED").InnerText.Trim)
            DefHCov(4, i, 3) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENTRED").InnerText.Trim)
            DefHCov(1, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/ZONEBLK").InnerText.Trim)
            DefHCov(2, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/MANBLK").InnerText.Trim)
            DefHCov(3, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/COMBOBLK").InnerText.Trim)
            ' This is the last read for each situation. The loop moves on to the next DEFENSEDATA
            ' only after it succeeds, so a run that reaches the end has written every cell this
            ' method fills for situations 1 to 3 from the current pair of documents.
            DefHCov(4, i, 4) = Val(xmlHCoach.SelectSingleNode("/COACHDATA/DEFENSEDATA[" & i & "]/PREVENTBLK").InnerText.Trim)
        Next

    End Sub
End Class
