Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmCoachOld1
	Inherits System.Windows.Forms.Form
	'UPGRADE_NOTE: DefInt statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFC14D-DA1E-44C1-8AED-68A64716A078"'
	
    Private Sub btnImportFrequencies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportFrequencies.Click
		'UPGRADE_WARNING: Lower bound of array Sfav was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-D1CA-4BBC-829E-C7D95D38AF7F"'
		'UPGRADE_WARNING: Array Sfav has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="372C5EDA-7D9D-48EC-9026-6AB3E4429FE2"'
        Dim Sfav(20) As Short
		'UPGRADE_WARNING: Lower bound of array SfavP was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-D1CA-4BBC-829E-C7D95D38AF7F"'
		'UPGRADE_WARNING: Array SfavP has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="372C5EDA-7D9D-48EC-9026-6AB3E4429FE2"'
        Dim SfavP(20) As Short
        'UPGRADE_WARNING: Lower bound of array StempP was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-D1CA-4BBC-829E-C7D95D38AF7F"'
        Dim StempP(20) As Short
        'UPGRADE_WARNING: Lower bound of array StempPF was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-D1CA-4BBC-829E-C7D95D38AF7F"'
        Dim StempPF(20) As Short
		Dim i, j As Short
		Dim Temp1, Temp2 As Short
		
		' First, work on the runners...
		j = 1
		Do While j <= 100
			' A roster entry of 0 is an empty slot, and no player record is read for it.
			If TeamBritero.Team.Players(j) <> 0 Then
				FileGet(PlayerBritero2006.PlayerNum, PlayerBritero2006.Player, TeamBritero.Team.Players(j))
				' A player can be counted in both the run list and the pass list.
				If PlayerBritero2006.Player.RunFrequency > 0 Then
					i = 1
					Do While i <= 20
						' A zero frequency marks a free slot, since only frequencies above zero
						' are stored. After 20 players have been stored, any further players are
						' dropped without notice.
						If Sfav(i) = 0 Then
							Sfav(i) = PlayerBritero2006.Player.RunFrequency
							SfavP(i) = TeamBritero.Team.Players(j)
							Exit Do
						End If
						i = i + 1
					Loop 
				End If
				If PlayerBritero2006.Player.PassFrequency > 0 Then
					i = 1
					Do While i <= 20
						If StempP(i) = 0 Then
							StempP(i) = PlayerBritero2006.Player.PassFrequency
							StempPF(i) = TeamBritero.Team.Players(j)
							Exit Do
						End If
						i = i + 1
					Loop 
				End If
			End If
			j = j + 1
		Loop 
		
		'Loop from _high_ to _low_
        Dim gap As Short = 20
		
		'Loop until gaps collapse
		gap = gap \ 2
		' Shell sort into descending order, using gaps of 10, 5, 2 and 1. Free slots hold 0, so
		' they end up last.
		Do While gap > 0
			
			'Sort using gap-based distance
			For i = gap + 1 To 20
				
                Temp1 = Sfav(i)
                ' The player number moves with its frequency, so the two arrays stay paired.
                Temp2 = SfavP(i)
				
                ' When no earlier entry is at least Temp1, the loop runs out and VB leaves j one
                ' step past the end (below 1), so j + gap is the lowest slot of this chain. The
                ' insert below relies on that value of j.
                For j = i - gap To 1 Step -gap
					
					'If element (i) has higher value than element(j)..
                    If Temp1 <= Sfav(j) Then _
                            Exit For

                    'Then, Move i-th element "down" (which really means moving "up" in the array...
                    Sfav(j + gap) = Sfav(j)
                    SfavP(j + gap) = SfavP(j)
                    
				Next 
				'Insert the temp value in its proper place...
                Sfav(j + gap) = Temp1
                SfavP(j + gap) = Temp2

			Next 
			
			'Shrink the gap amount...
			gap = gap \ 2
			
		Loop 
		
		' If fewer than four players have a run frequency, the remaining runners are saved as
		' player 0 with frequency 0.
		CoachOldBritero.Coach.Runner1 = SfavP(1)
		CoachOldBritero.Coach.Runner2 = SfavP(2)
		CoachOldBritero.Coach.Runner3 = SfavP(3)
		CoachOldBritero.Coach.Runner4 = SfavP(4)

        'Put the sorted array values in
        CoachOldBritero.Coach.RunFreq1 = Sfav(1)
		CoachOldBritero.Coach.RunFreq2 = Sfav(2)
		CoachOldBritero.Coach.RunFreq3 = Sfav(3)
		CoachOldBritero.Coach.RunFreq4 = Sfav(4)
		
		
		'Loop from _high_ to _low_
		gap = 20
		
		'Loop until gaps collapse
		gap = gap \ 2
		Do While gap > 0
			
			'Sort using gap-based distance
			For i = gap + 1 To 20
				
				' This pass sort works the same way as the run sort above.
				Temp1 = StempP(i)
				Temp2 = StempPF(i)
				
				For j = i - gap To 1 Step -gap
					
					'If element (i) has higher value than element(j)..
					If Temp1 <= StempP(j) Then _
						Exit For
					
					'Then, Move i-th element "down" (which really means moving "up" in the array...
					StempP(j + gap) = StempP(j)
					StempPF(j + gap) = StempPF(j)
				Next 
				'Insert the temp value in its proper place...
				StempP(j + gap) = Temp1
				StempPF(j + gap) = Temp2
			Next 
			
			'Shrink the gap amount...
			gap = gap \ 2
		Loop 
		
		'Will want to set all of the accordingly sorted pointer values...
		CoachOldBritero.Coach.Receiver1 = StempPF(1)
		CoachOldBritero.Coach.Receiver2 = StempPF(2)
		CoachOldBritero.Coach.Receiver3 = StempPF(3)
		CoachOldBritero.Coach.Receiver4 = StempPF(4)
		CoachOldBritero.Coach.Receiver5 = StempPF(5)
		CoachOldBritero.Coach.Receiver6 = StempPF(6)
		CoachOldBritero.Coach.Receiver7 = StempPF(7)
		CoachOldBritero.Coach.Receiver8 = StempPF(8)
		
		'Put the sorted array values in
		CoachOldBritero.Coach.RecFreq1 = StempP(1)
		CoachOldBritero.Coach.RecFreq2 = StempP(2)
		CoachOldBritero.Coach.RecFreq3 = StempP(3)
		CoachOldBritero.Coach.RecFreq4 = StempP(4)
		CoachOldBritero.Coach.RecFreq5 = StempP(5)
		CoachOldBritero.Coach.RecFreq6 = StempP(6)
		CoachOldBritero.Coach.RecFreq7 = StempP(7)
		CoachOldBritero.Coach.RecFreq8 = StempP(8)
		
		' This saves the whole in-memory Coach record over CoachCurrentRecord.
		FilePut(CoachOldBritero.CoachNum, CoachOldBritero.Coach, CoachOldBritero.CoachCurrentRecord)
		
        ShowCoach()
	End Sub

    Private Sub btnClearFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFav.Click
        Dim i As Short
        ' The record is re-read first, so only the favourites change on disk.
        FileGet(CoachOldBritero.CoachNum, CoachOldBritero.Coach, CoachOldBritero.CoachCurrentRecord)

        ' Index 0 is cleared too, so Favs must have at least 21 elements.
        For i = 0 To 20
            CoachOldBritero.Coach.Favorite(i) = 0
            Favs(i) = 0
        Next

        FilePut(CoachOldBritero.CoachNum, CoachOldBritero.Coach, CoachOldBritero.CoachCurrentRecord)
        Call ShowFavorites()
    End Sub

    Private Sub btnClearNotFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearNotFav.Click
        Dim i As Short
        FileGet(CoachOldBritero.CoachNum, CoachOldBritero.Coach, CoachOldBritero.CoachCurrentRecord)

        For i = 0 To 20
            CoachOldBritero.Coach.NotFavorite(i) = 0
            NotFavs(i) = 0
        Next

        FilePut(CoachOldBritero.CoachNum, CoachOldBritero.Coach, CoachOldBritero.CoachCurrentRecord)
        Call ShowFavorites()
    End Sub

 End Class
