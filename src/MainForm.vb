''' <summary>
''' Shows five embedded images as auto-sized picture boxes in a flow panel that fills the window.
''' </summary>
Public Class MainForm
	Inherits Form

	Public Sub New()
		Text = "List2x"
		Dim pictures As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
		For Each picture In {My.Resources._31800, My.Resources._8800, My.Resources._9800, My.Resources.calendario_arte_luglio_07_2009x, My.Resources.calendario_manga_anime_settembre_09_2009x}
			' Each box takes its image's full size, so the panel scrolls past the window's edges.
			pictures.Controls.Add(New PictureBox With {.Image = picture, .SizeMode = PictureBoxSizeMode.AutoSize})
		Next
		Controls.Add(pictures)
	End Sub
End Class
