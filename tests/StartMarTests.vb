''' <summary>
''' Runs the program's entry point with an Application.Idle handler that grabs the first open form,
''' records whether it is visible and closes it, then checks that form's type, visibility and
''' caption.
''' </summary>
Public Class StartMarTests
	<Fact>
	Public Sub ProgramStartShowsStartMar()
		Dim seen As Form = Nothing
		Dim visible = False
		Dim onIdle As EventHandler = Sub()
			If seen Is Nothing AndAlso Application.OpenForms.Count > 0 Then
				seen = Application.OpenForms(0)
				visible = seen.Visible
				seen.Close()
			End If
		End Sub
		AddHandler Application.Idle, onIdle
		Try
			GetType(startMar).Assembly.EntryPoint.Invoke(Nothing, Nothing)
		Finally
			RemoveHandler Application.Idle, onIdle
		End Try
		Assert.IsType(Of startMar)(seen)
		Assert.True(visible)
		Assert.Equal("startMar", seen.Text)
	End Sub
End Class
