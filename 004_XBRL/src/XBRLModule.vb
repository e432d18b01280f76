' Downloads a URL to a local file through the Windows urlmon API, optionally deleting an existing
' copy first, and judges success by whether the file exists afterwards.
Option Strict Off
Option Explicit On
Module XBRLModule
	
	Private Declare Function URLDownloadToFile Lib "urlmon"  Alias "URLDownloadToFileA"(ByVal pCaller As IntPtr, ByVal szURL As String, ByVal szFileName As String, ByVal dwReserved As IntPtr, ByVal lpfnCB As IntPtr) As Integer
	Private Declare Function InternetOpen Lib "wininet"  Alias "InternetOpenA"(ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As IntPtr
	Private Declare Function InternetCloseHandle Lib "wininet" (ByVal hInet As IntPtr) As Integer
	
	Public Function InternetGetFile(ByVal sURLFileName As String, ByVal sSaveToFile As String, Optional ByVal bOverwriteExisting As Boolean = False) As Boolean
		
		Dim lRslt As Integer
		Dim hInternet As IntPtr
		Const INTERNET_OPEN_TYPE_DIRECT As Integer = 1 ' resolve all host names locally
		
		' With errors ignored, a Delete that throws (for example on a locked file) is skipped
		' silently, so the old file stays and no download is attempted.
		On Error Resume Next 'Ignore errors for now
		hInternet = InternetOpen("", INTERNET_OPEN_TYPE_DIRECT, vbNullString, vbNullString, 0)
		'Delete existing file if the flag is set
		If bOverwriteExisting = True Then
			If ((System.IO.File.Exists(sSaveToFile) = True)) Then
				System.IO.File.Delete(sSaveToFile)
			End If
		End If
		'Check for existence of file
		If Len(Dir(sSaveToFile)) = 0 Then
			' The download runs only when nothing exists at the path, so an existing file with
			' bOverwriteExisting False returns the default False without any message.
			lRslt = URLDownloadToFile(0, sURLFileName, sSaveToFile, 0, 0)
			'Check for existence again
			If Len(Dir(sSaveToFile)) Then
				InternetGetFile = True
			Else
				' Only this code gets a specific message; any other is shown as a decimal number.
				If lRslt = &H8007000E Then
					Call MsgBox("The buffer length is invalid or there was insufficient memory to complete the operation.")
				Else
					Call MsgBox("Error occurred " & CStr(lRslt) & " (this is probably a proxy server error).")
				End If
				InternetGetFile = False
			End If
		End If
		
		' The handle is closed only when InternetOpen returned one.
		If hInternet <> IntPtr.Zero Then InternetCloseHandle(hInternet)
		On Error GoTo 0 'reset error checking
		
	End Function
End Module
