Option Strict Off
Option Explicit On
Imports System.Linq
''' <summary>
''' The computer coach editor and its defense form, opened from Form1's menu. Three coaches ship:
''' Halas, Lombardi and Landry.
''' </summary>
<Collection("Forms")>
Public Class CoachTests
    ''' <summary>
    ''' Reads a coach back from CoachFile, so each check sees what the editor wrote to disk rather
    ''' than what its controls hold. In these tests record 1 is Halas and record 2 is Lombardi.
    ''' </summary>
    Private Function CoachRecord(ByVal Record As Integer) As CoachInfo
        Return ReadRecord(Of CoachInfo)(CoachFile, Record)
    End Function

    <Fact>
    Public Sub BrowsesEditsAndAppendsCoaches()
        ' Main is closed before any record is read, so the checks on disk run only after the
        ' editor and Form1 are gone.
        Dim Main As Form1 = StartForm1()
        ' The walk goes first to last (Landry), then back one (Lombardi), then to the first. The
        ' three values set on Lombardi can reach record 2 only through that move away from him.
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          Assert.Equal("Halas", f.txtCoachName.Text)
                                                          f.cmdFileEnd.PerformClick()
                                                          Assert.Equal("Landry", f.txtCoachName.Text)
                                                          f.cmdPrev.PerformClick()
                                                          Assert.Equal("Lombardi", f.txtCoachName.Text)
                                                          ' Edits are saved when the screen moves to another coach.
                                                          f.cboDefaultOff.SelectedIndex = 5
                                                          ' The tied long-yardage spinner is expected to land
                                                          ' in LongYdgOffQ1, as the assertion after closing
                                                          ' shows.
                                                          f.numLongYardageTied.Value = 3
                                                          f.numThrowDeep.Value = 4
                                                          f.cmdFileBegin.PerformClick()
                                                          Assert.Equal("Halas", f.txtCoachName.Text)
                                                          ' Quick find index 2 is the third shipped coach, so
                                                          ' the screen jumps from Halas straight to Landry.
                                                          f.cboQuickFind.SelectedIndex = 2
                                                          Assert.Equal("Landry", f.txtCoachName.Text)
                                                          ' The new coach is expected as record 4, after the
                                                          ' three shipped ones. He is left by mnuExit without
                                                          ' moving to another coach, so the exit itself must
                                                          ' write him.
                                                          f.btnNew.PerformClick()
                                                          f.txtCoachName.Text = "Walsh"
                                                          f.mnuExit.PerformClick()
                                                      End Sub)
        Main.Close()
        Dim Lombardi As CoachInfo = CoachRecord(2)
        ' The Short literals match the CoachInfo fields' type. One array compare checks the
        ' default offense index and both spinner values together.
        Assert.Equal({5S, 3S, 4S}, {Lombardi.DefaultOffense, Lombardi.LongYdgOffQ1, Lombardi.ThrowDeep})
        Assert.Equal("Walsh", CoachRecord(4).CoachName.Trim)
    End Sub

    <Fact>
    Public Sub ExportsACoachAndImportsItOnlyWithThePassword()
        Dim Main As Form1 = StartForm1()
        Dim Lombardi As CoachInfo = CoachRecord(2)
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          ' "bear" is queued first, for the export's password
                                                          ' prompt, before the export is clicked.
                                                          Typed.Enqueue("bear")
                                                          f.mnuExportCoach.PerformClick()
                                                          ' Moving to Lombardi after the export makes record 2
                                                          ' the coach that the import below lands on.
                                                          f.cmdNext.PerformClick()
                                                          ' Three wrong tries are refused.
                                                          For Each Word As String In {"cub", "lion", "wolf"}
                                                              ' Three wrong words are queued so that each import
                                                              ' try has one to consume before the refusal.
                                                              Typed.Enqueue(Word)
                                                          Next
                                                          ' The import opens this file by name, so it must
                                                          ' match what the export above wrote for Halas.
                                                          OpenName = "COACH_CHILG 1.CCH"
                                                          f.mnuImportCoach.PerformClick()
                                                          ' The refused file leaves nothing in the coach shown, saved on leaving him.
                                                          f.cmdPrev.PerformClick()
                                                          ' Lombardi's password and first runner must equal
                                                          ' the values read before the form opened. This shows
                                                          ' that the refused tries wrote nothing into record
                                                          ' 2.
                                                          Assert.Equal({Lombardi.PassWord1, Lombardi.Runner1}, {CoachRecord(2).PassWord1, CoachRecord(2).Runner1})
                                                          ' Back on Lombardi, with the right password queued,
                                                          ' the import overwrites record 2 with the exported
                                                          ' coach. That is why record 2 is named Halas at the
                                                          ' end.
                                                          f.cmdNext.PerformClick()
                                                          Typed.Enqueue("bear")
                                                          f.mnuImportCoach.PerformClick()
                                                      End Sub)
        Main.Close()
        ' The refusal text only has to be among the boxes shown, not the only one.
        Assert.Contains("Sorry, but you apparently don't know the correct password.", MessageTexts)
        Assert.Equal("Halas", CoachRecord(2).CoachName.Trim)
    End Sub

    <Fact>
    Public Sub HiresFiresAndSetsCappedFrequenciesAndFavourites()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          ' Lombardi, coach 2, is hired for team 1. After
                                                          ' closing, team record 1's PreSpecifiedCoach must
                                                          ' read 2.
                                                          f.cmdNext.PerformClick()
                                                          f.btnHire.PerformClick()
                                                          ' Runners share at most 100.
                                                          f.numRunFreq1.Value = 60
                                                          ' Worked cap: runner one holds 60, so asking 70 for
                                                          ' runner two leaves 100 − 60 = 40. The control is
                                                          ' pulled down to 40, and that value is saved.
                                                          f.numRunFreq2.Value = 70
                                                          Assert.Equal(40D, f.numRunFreq2.Value)
                                                          ' A favourite Ace play, then the not-favourite list emptied.
                                                          f.cboFavFormations.SelectedIndex = 1
                                                          ' The favourite formation at index 1 and play index
                                                          ' 2 are expected to be stored as play number 53 in
                                                          ' Favorite.
                                                          f.chkListFav.SelectedIndex = 2
                                                          f.chkListFav.SetItemChecked(2, True)
                                                          f.chkListNotFav.SelectedIndex = 3
                                                          f.chkListNotFav.SetItemChecked(3, True)
                                                          ' Clearing must uncheck every not-favourite item on
                                                          ' screen, and on disk every NotFavorite entry must
                                                          ' then be 0.
                                                          f.btnClearNotFav.PerformClick()
                                                          Assert.Empty(f.chkListNotFav.CheckedIndices)
                                                          f.mnuExit.PerformClick()
                                                      End Sub)
        Main.Close()
        Dim Lombardi As CoachInfo = CoachRecord(2)
        Assert.Equal({60S, 40S}, {Lombardi.RunFreq1, Lombardi.RunFreq2})
        Assert.Contains(53S, Lombardi.Favorite)
        Assert.All(Lombardi.NotFavorite, Sub(p) Assert.Equal(0S, p))
        Assert.Equal(2S, ReadRecord(Of NTeamInfo)(TeamFile, 1).PreSpecifiedCoach)
        ' Reopening on the same files shows that the hire was saved, since the editor then starts
        ' on the hired coach.
        Main = StartForm1(False)
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          ' The hired coach is the one shown.
                                                          Assert.Equal("Lombardi", f.txtCoachName.Text)
                                                          f.btnFire.PerformClick()
                                                      End Sub)
        Main.Close()
        ' Firing sets the team's PreSpecifiedCoach back to 0.
        Assert.Equal(0S, ReadRecord(Of NTeamInfo)(TeamFile, 1).PreSpecifiedCoach)
    End Sub

    <Fact>
    Public Sub ExportsAndImportsFrequenciesThroughThePlayers()
        Dim Main As Form1 = StartForm1()
        Dim Runner As Short
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          ' The team's first back becomes runner one, at 35.
                                                          f.cboPlayerRunFreq.SelectedIndex = 3
                                                          f.numRunFreq1.Value = 35
                                                          ' Runner is captured from Coach while the form is
                                                          ' still open, so the later reads know which player
                                                          ' record to check.
                                                          Runner = Coach.Runner1
                                                          ' The export writes each runner's frequency into his
                                                          ' player record, where it is text, hence the Trim on
                                                          ' "35". The import then rebuilds the coach's runners
                                                          ' from the player file.
                                                          f.btnExportFrequencies.PerformClick()
                                                          f.btnImportFrequencies.PerformClick()
                                                          f.mnuExit.PerformClick()
                                                      End Sub)
        Main.Close()
        Assert.Equal("35", ReadRecord(Of PlayerInfo2)(PlayerFile, Runner).RunFrequency.Trim)
        ' Importing takes the run frequencies from the player file, highest first.
        Dim Halas As CoachInfo = CoachRecord(1)
        ' Runner one being that player at 35 shows that the import sorts highest first. Runner two
        ' must be positive and no higher.
        Assert.Equal({Runner, 35S}, {Halas.Runner1, Halas.RunFreq1})
        Assert.True(Halas.RunFreq2 <= Halas.RunFreq1 And Halas.RunFreq2 > 0)
    End Sub

    <Fact>
    Public Sub EditsTheDefenseAndSavesItGoingBackToOffense()
        Dim Main As Form1 = StartForm1()
        WhileShown(Of frmCoachOld1)(Main.mnuCoachOld, Sub(f)
                                                          ' The defense form is reached from the offense
                                                          ' editor's own menu, and mnuOffense returns to it.
                                                          WhileShown(Of frmCoachOldDef1)(f.mnuDefense, Sub(d)
                                                                                                           d.numPassDefClose.Value = 3
                                                                                                           d.rdoCovMan.Checked = True
                                                                                                           d.numCovMan.Value = 60
                                                                                                           d.rdoPreventRarely.Checked = True
                                                                                                           d.cboDefaultDef.SelectedIndex = 3
                                                                                                           d.mnuOffense.PerformClick()
                                                                                                       End Sub)
                                                          ' The offense screen shows and keeps the default defense set there.
                                                          f.mnuExit.PerformClick()
                                                      End Sub)
        Main.Close()
        Dim Halas As CoachInfo = CoachRecord(1)
        ' Worked mapping: close-game prevent 3 gives PreventDefenseClose 3; man coverage gives
        ' PrimaryCover 1; 60 gives CoveragePct(1) 60; "rarely" gives UsePreventDefense 2; default
        ' index 3 gives DefaultDefense 3.
        Assert.Equal({3S, 1S, 60S, 2S, 3S}, {Halas.PreventDefenseClose, Halas.PrimaryCover, Halas.CoveragePct(1), Halas.UsePreventDefense, Halas.DefaultDefense})
    End Sub
End Class
