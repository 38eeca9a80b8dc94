' Keeps active-ingredient objects in a typed list, can write the whole list as XML to
' Pesticides.xml in the startup folder, and looks entries up by name, PC code and percentage.
' SearchCount calls Find repeatedly, restarting just past each hit, and reports the COUNT of the
' final match.
Imports System.Collections.Generic


Public Class clsAIsCollection
	Inherits System.Collections.CollectionBase
	Public Sub Add(ByVal newAI As clsActiveIngredient)
		List.Add(newAI)
	End Sub

	Public Sub Remove(ByVal byeAI As clsActiveIngredient)
		List.Remove(byeAI)
	End Sub

	Default Public Property Item(ByVal index As Integer) As clsActiveIngredient
		Get
			Return CType(List(index), clsActiveIngredient)
		End Get
		Set(ByVal value As clsActiveIngredient)
			List(index) = value
		End Set
	End Property

	Public Sub CreateXMLFile()
		'This method creates the XML file
		GC.Collect()
		Dim c As Type
		c = Me.GetType()
		'invokes error dialog if exception
		Try
			Dim mySerializer As New System.Xml.Serialization.XmlSerializer(c)
			Using myStream As _
			 New System.IO.FileStream(Application.StartupPath & "\Pesticides.xml", System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
			mySerializer.Serialize(myStream, Me)
			Dim myDataSet As New DataSet("Pesticides")
			' Serialize leaves the stream at its end, so it is rewound here; this lets ReadXml
			' load the text that was just written through the same stream.
			myStream.Position = 0
			myDataSet.ReadXml(myStream)

			End Using
		Catch ex As Exception
			MessageBox.Show(If(ex.InnerException, ex).ToString)
		End Try
	End Sub

	''' <summary>
	''' Returns -1 when nothing matches. Example: matches at 2 and 5 in seven items give Find(0)=5,
	''' then Find(6)=-1, so item 5's COUNT is returned.
	''' </summary>
	Public Function SearchCount(ByVal objChem As clsActiveIngredient) As Long
		Dim index As Long = 0
		Dim theCount As Long = -1
		With objChem
			Do While (index <> -1) And (index < List.Count)
				Dim objChem2 As clsActiveIngredient
				index = Find(index, .Name, .PC_CODE, .PC_Pct)
				If (index >= 0) Then
					objChem2 = CType(Me.List.Item(index), clsActiveIngredient)
					theCount = objChem2.COUNT
					index = index + 1
				End If
			Loop
		End With
		Return theCount
	End Function

	''' <summary>
	''' Keeps overwriting i, so it returns the last match at or after iStart, or -1 when there is
	''' none; a stored PC_Pct of "100" matches any requested percentage.
	''' </summary>
	Public Function Find(ByVal iStart As Long, ByVal Name As String, ByVal PCCode As String, ByVal PC_Pct As String) As Long
		Dim i As Long 'return value
		i = -1
		Dim iI As Long
		With Me
			For iI = iStart To .List.Count - 1
				If (Me.List.Item(iI).Name = Name) Then
					If (Me.List.Item(iI).PC_Code = PCCode) Then
						If Me.List.Item(iI).PC_Pct = PC_Pct Or Me.List.Item(iI).PC_Pct = "100" Then
							i = iI
						End If
					End If
				End If
			Next
		End With
		Return i
	End Function
End Class
