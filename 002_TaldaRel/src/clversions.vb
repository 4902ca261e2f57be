' Checks an XML list of software versions for a release newer than a given version, either
' directly or on a worker thread, then reports the result through an event. The field maj carries
' the outcome from the comparison to the callback that raises the event.
Option Strict Off
Option Explicit On 
Imports System.Xml
Public Class clVersions
	
	Public Event OnEndCompareVersion(ByVal maj As Boolean)
	
	Private maj As Boolean = False
	
	' Déclare un délégué pour une méthode de 2 éléments sans retour.
	Private Delegate Sub DCompareVersion(ByVal version As Version, ByVal fichier As String)
	
	Public Sub StartCompareVersion(ByVal version As Version, ByVal fichier As String)
		Dim lastversion As Version
		Dim sfw As XmlNodeList
		Dim xmldoc As XmlDocument
		Dim node As XmlNode
		
		Try
			
			xmldoc = New XmlDocument
			
			xmldoc.Load(fichier)
			sfw = xmldoc.SelectNodes("/softwares")
			' Walks the children of the first root node named softwares; if several entries match,
			' the last one wins.
			For Each node In sfw.Item(0)
				If node.Name = "software" Then
					If node.Attributes("name").Value = "LiveBox AutoReboot" Then
						lastversion = New Version(node.Attributes("lastversion").Value)
					End If
				End If
			Next
			
			' If no entry matched, lastversion is Nothing, so this throws and the Catch leaves maj
			' False. For example, lastversion 1.2 against version 1.1 compares as greater than
			' zero, which sets maj True.
			If lastversion.CompareTo(version) > 0 Then
				maj = True
			Else
				maj = False
			End If
			
		Catch ex As Exception
			maj = False
		End Try
		
	End Sub
	
	Public Sub BeginCompareVersion(ByVal version As Version, ByVal fichier As String)
		Dim PMDthrd As DCompareVersion = New DCompareVersion(AddressOf StartCompareVersion)
		' Runs StartCompareVersion on a thread-pool thread, and EndCompareVersion raises the event
		' on that thread once it finishes.
		PMDthrd.BeginInvoke(version, fichier, AddressOf EndCompareVersion, Nothing)
	End Sub
	
	Private Sub EndCompareVersion(ByVal ar As IAsyncResult)
		RaiseEvent OnEndCompareVersion(maj)
	End Sub
End Class
