' Loads an RSS feed into a DataSet and turns its item table into a list of hashtables, one per
' item, keyed by column name. getProjectVersion scans that list for the first item titled as the
' project and returns text taken from its subject.
Option Strict Off
Option Explicit On
Imports System.Xml

Public Class ReadRSS
	Public Function getRSSData(ByVal strURL As String) As ArrayList
		Dim tempDS As New DataSet
		Dim aryValue As New ArrayList
		Dim aryColumns As New ArrayList
		Dim i, x As Integer
		Dim tempDT As DataTable

		Try
			Dim settings As New XmlReaderSettings()
			' Default settings would throw on a DOCTYPE, so ignoring it lets such feeds load.
			settings.DtdProcessing = DtdProcessing.Ignore
			Using reader As XmlReader = XmlReader.Create(strURL, settings)
				tempDS.ReadXml(reader)
			End Using
			' With no item elements this is Nothing, and the caught exception leaves an empty
			' list.
			tempDT = tempDS.Tables("item")
			For i = 0 To tempDT.Columns.Count - 1
				aryColumns.Add(tempDT.Columns(i).ColumnName)
			Next
			For x = 0 To tempDT.Rows.Count - 1
				Dim ht As New Hashtable
				For i = 0 To tempDT.Columns.Count - 1
					ht.Add(aryColumns(i), tempDT.Rows(x)(i))
				Next
				aryValue.Add(ht)
			Next
		Catch Exp As Exception

		End Try

		Return aryValue
	End Function

	Public Function getProjectVersion(ByVal strURL As String, ByVal strProject As String)
		Dim r As ArrayList = getRSSData(strURL)
		Dim i As Integer
		Dim temp As Hashtable
		Dim strTempVersion As String = ""
		For i = 0 To r.Count - 1
			temp = r(i)
			If strProject = temp("title") Then
				' Drops the first 10 characters; a missing or shorter subject gives "".
				strTempVersion = Mid(Convert.ToString(temp("subject")), 11)
				Exit For
			End If
		Next
		Return strTempVersion
	End Function
End Class
