' One test a job of shared/jobs.md, through MainForm as the program starts it.
Public Class JobTests
	<Fact>
	Public Sub Job01_StartReachesEncformStarted()
		Using h As New Harness()
			h.Started()
			Assert.Equal("暗号化、複合化および単純な文章作成 - Untitle", h.UI(Function() h.Main.Text))
		End Using
	End Sub
End Class
