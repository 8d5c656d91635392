''' <summary>
''' Checks that the five images load as bitmaps under the default and it-IT cultures, and that
''' running the application shows them and raises the settings-saving event.
''' </summary>
Public Class AppTests
	<Fact>
	Public Sub EveryPictureLoads_AlsoForACultureWithoutResourcesOfItsOwn()
		Try
			For Each culture In {Nothing, New Globalization.CultureInfo("it-IT")}
				My.Resources.Culture = culture
				For Each picture In {My.Resources._31800, My.Resources._8800, My.Resources._9800, My.Resources.calendario_arte_luglio_07_2009x, My.Resources.calendario_manga_anime_settembre_09_2009x}
					Assert.IsType(Of Bitmap)(picture)
				Next
			Next
		Finally
			' Culture is shared, so it is reset even if an assertion fails.
			My.Resources.Culture = Nothing
		End Try
	End Sub

	<Fact>
	Public Sub RunShowsTheFivePicturesAndSavesTheSettingsOnShutdown()
		Dim saved = False
		AddHandler My.Settings.SettingsSaving, Sub() saved = True
		Dim shown As Image() = Nothing
		Dim timer As New Timer With {.Interval = 100}
		AddHandler timer.Tick, Sub()
			' Ticks only once Run's message loop is running, and waits until the form is open.
			If Application.OpenForms.Count = 0 Then Return
			timer.Stop()
			Dim form = Application.OpenForms(0)
			shown = form.Controls(0).Controls.OfType(Of PictureBox)().Select(Function(p) p.Image).Where(Function(i) i IsNot Nothing).ToArray()
			' Closing the only form ends Run, so the assertions below can execute.
			form.Close()
		End Sub
		timer.Start()
		My.MyProject.Application.Run(New String() {})
		Assert.Equal(5, shown.Length)
		Assert.True(saved)
	End Sub
End Class
