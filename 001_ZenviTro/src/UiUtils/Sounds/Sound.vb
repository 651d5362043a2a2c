Namespace UiUtils.Sounds
Public Class Sound
	''' <summary>
	''' Sends an MCI command string to winmm; a reply is read back only where a 128-character buffer
	''' is passed, and the returned code is not used.
	''' </summary>
	Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
	Event Finished()

	''' <summary>
	''' Polls playback while enabled; Play and ResumePlay start it, while Pause, StopPlay and the
	''' end of the track stop it.
	''' </summary>
	Private tim As New Timer
	Public Sub New()
		tim.Interval = 1
		tim.Enabled = False
		AddHandler tim.Tick, AddressOf Playing
	End Sub

	Public ReadOnly Property Length() As String
		Get
			Dim Back As String = Space(128)
			' The length comes back in the alias's current time format, which PositionInMS sets to
			' milliseconds on each poll.
			mciSendString("status song length", Back, 128, 0)
			Return Val(Back)
		End Get
	End Property

	Public Function GetLength(ByVal strFile As String) As String
		Dim Back As String
		' Closing first frees the alias if an earlier call left it open.
		mciSendString("close forlength", 0, 0, 0)
		mciSendString("open """ & strFile & """ alias forlength", 0, 0, 0)
		Back = Space(128)
		mciSendString("status forlength length", Back, 128, 0)
		mciSendString("close forlength", 0, 0, 0)
		Return FormatTime(Back)
	End Function

	Private Function FormatTime(ByVal str As String) As String
		' The value is treated as milliseconds: 83500 gives mseg 500 and 83 seconds, so 1 minute
		' and 23 seconds, returned as "1' 23'' 500 ms". Zero parts are dropped, so 42 gives "42
		' ms" and 0 gives an empty string.
		str = Val(str).ToString("#000")
		Dim mins As Integer, hrs As Integer
		Dim mseg As Integer = str.Substring(str.Length - 3)
		str = str.Substring(0, str.Length - 3)
		hrs = Math.Floor(Val(str) / 3600)
		str = Val(str) - (hrs * 3600)
		mins = Math.Floor(Val(str) / 60)
		str = Val(str) - (mins * 60)
		Dim segs As Integer = Val(str)
		Dim Back As String = ""
		If hrs > 0 Then Back &= " " & hrs & "º"
		If mins > 0 Then Back &= " " & mins & "'"
		If segs > 0 Then Back &= " " & segs & "''"
		If mseg > 0 Then Back &= " " & mseg & " ms"
		Return Back.Trim
	End Function

	Public Sub Play(ByVal strFile As String)
		Try
			' Closing the alias first lets "song" be reused for a new file.
			mciSendString("close song", 0, 0, 0)
			mciSendString("open """ & strFile & """ alias song", 0, 0, 0)
			mciSendString("play song", 0, 0, 0)
			tim.Enabled = True
		Catch ex As Exception
			Console.WriteLine(ex.Message)
		End Try
	End Sub

	Public Sub Pause()
		Try
			mciSendString("pause song", 0, 0, 0)
			tim.Enabled = False
		Catch ex As Exception
			Console.WriteLine(ex.Message)
		End Try
	End Sub
	Public Sub ResumePlay()
		Try
			mciSendString("resume song", 0, 0, 0)
			tim.Enabled = True
		Catch ex As Exception
			Console.WriteLine(ex.Message)
		End Try
	End Sub
	Public Sub StopPlay()
		Try
			mciSendString("stop song", 0, 0, 0)
			tim.Enabled = False
		Catch ex As Exception
			Console.WriteLine(ex.Message)
		End Try
	End Sub

	Private Sub Playing(ByVal sender As Object, ByVal e As EventArgs)
		' Finished is raised only when a poll finds the position exactly equal to the length.
		If PositionInMS() = Length Then
			RaiseEvent Finished()
			tim.Enabled = False
		End If
	End Sub

	Private Function PositionInMS() As Integer
		Dim Back As String = Space(128)
		mciSendString("set song time format milliseconds", 0, 0, 0)
		mciSendString("status song position", Back, 128, 0)
		Return Val(Back)
	End Function
End Class
End Namespace
