' Builds and holds the rating records for every pairing of an active ingredient with a soil.
' ReBuildInteractionCollection gives each chemical a sort key and orders the chemicals by it. It
' then walks all soils for each chemical and appends one computed record per soil, so records come
' out chemical by chemical, with soils in their original order. FillListViewInteractions,
' SetReportOuterGroup and CreateXMLFile all work on that same inner list, so they see the last
' rebuild plus any records added since.
Imports System.Collections
Imports System.Xml.Serialization
Imports System.IO
Imports System.Data

Public Class clsInteractionsCollection
	Inherits System.Collections.CollectionBase


	Default Public Property Item(ByVal index As Integer) As clsInteractionRating
		Get
			Return CType(List(index), clsInteractionRating)
		End Get
		Set(ByVal Value As clsInteractionRating)
			List(index) = Value
		End Set
	End Property

	Public Sub Add(ByVal newInteraction As clsInteractionRating)
		List.Add(newInteraction)
	End Sub


	Public Sub Remove(ByVal byeInteraction As clsInteractionRating)
		List.Remove(byeInteraction)
	End Sub

	Public Sub ReBuildInteractionCollection(ByRef colSoils As clsSoilsCollection, ByRef colChems As WINPST.clsAIsCollection)
		Dim achem As clsActiveIngredient
		Dim itmString As String
		Dim iSoilCount As Integer = 0
		Dim iChemcount As Integer = 0

		'first make sure interaction collection is sorted so it takes all pesticides having same name
		'together and sort in some order of soil horizon number
		Try
			Dim csoil As clsSoil
			Dim ainteraction As clsInteractionRating
			' Clearing first makes a rebuild replace the list rather than extend it; if an
			' exception is caught later, the list keeps only the records added before it.
			List.Clear()
			'''''Sort Chemical
			Dim colTempChems As New Collection

			Dim dateString As String
			' The seed is the last four digits of the current tick count, so it lies between 0 and
			' 9999.
			dateString = Microsoft.VisualBasic.Right(System.DateTime.Now.Ticks.ToString(), 4)

			Dim r As New System.Random(System.Convert.ToInt32(dateString))
			Dim value As Long


			value = r.Next()
			For Each achem In colChems
				If Trim(achem.product) = "" Then
					itmString = achem.Name
				Else
					itmString = achem.product
				End If
				If (Trim(achem.product) = "") Then
					' The key leads with the product (quotes stripped) or, without a product, the
					' name, followed by the application details, so sorting places entries for the
					' same product or name together. The trailing random number keeps keys
					' distinct, because the keyed Collection rejects a duplicate key.
					achem.KeyString = achem.Name & " " & achem.APPAREA & achem.APPMETH & achem.APPRATE & " " & value.ToString
				Else
					achem.KeyString = achem.product.Replace("""", "") & " " & achem.APPAREA & achem.APPMETH & achem.APPRATE & " " & achem.Name & " " & value.ToString
				End If
				value = r.Next()
				colTempChems.Add(achem, achem.KeyString, Nothing, Nothing)
			Next

			If value > 0 Then
				SortCollection(colTempChems, "KeyString", True, "KeyString")
			End If
			For Each achem In colTempChems
				For Each csoil In colSoils
					' Each new record starts with Name "Interaction", so the test below is true
					' only when no product prefix was written. Example: product Brand, RegNum
					' 12-3, name Chem A, PC code 111 and soil Ab Loam give "Brand EPA Reg
					' No:[12-3] ; Chem A PC Code: [111]  -> Ab Loam".
					ainteraction = New clsInteractionRating
					'store soil info as string
					ainteraction.Soil = csoil.COMP_NAME & csoil.MUSYM & csoil.STATE & csoil.SSAID & csoil.SEQNUM & csoil.TEXTURE & csoil.PERCENT & csoil.COUNT.ToString
					If Trim(achem.product) <> "" Then
						ainteraction.Name = achem.product
						If Trim(achem.RegNum) <> "" Then
							ainteraction.Name = ainteraction.Name & " EPA Reg No:[" & achem.RegNum & "] "
						End If
						ainteraction.Name = ainteraction.Name & "; "
					End If
					If ainteraction.Name = "Interaction" Then
						'only need to do this once.
						ainteraction.Name = achem.Name
					Else
						ainteraction.Name = ainteraction.Name & achem.Name
					End If
					If Trim(achem.PC_CODE) <> "" Then
						ainteraction.Name = ainteraction.Name & " PC Code: [" & achem.PC_CODE & "] "
					End If
					ainteraction.Name = ainteraction.Name & " -> " & csoil.MUSYM & " " & csoil.COMP_NAME
					ainteraction.SoilCOMP_NAME = csoil.COMP_NAME
					ainteraction.SoilMUSYM = csoil.MUSYM
					ainteraction.SoilSTATE = csoil.STATE
					ainteraction.SoilSSANAME = csoil.SSANAME
					ainteraction.SoilSSAID = csoil.SSAID
					ainteraction.SoilSEQNUM = csoil.SEQNUM
					ainteraction.SoilPERCENT = csoil.PERCENT
					ainteraction.SoilHYDRO = csoil.HYDRO
					' SoilCOUNT is the soil's zero-based position in colSoils and restarts for
					' every chemical; ChemCOUNT is the chemical's zero-based position after
					' sorting.
					ainteraction.SoilCOUNT = iSoilCount.ToString
					ainteraction.SoilMUKEY = csoil.MUKEY

					ainteraction.Pesticide = achem.Name
					ainteraction.ChemPH = achem.PH
					ainteraction.ChemCOUNT = iChemcount.ToString
					ainteraction.ChemProduct = achem.product

					'Compute the Interaction Ratings
					'ILP
					ainteraction.ILP = WINPST.Ratings.ILP(achem.PLP, csoil.SLP, sgblRain, "NONE")
					ainteraction.HumanILP = WINPST.Ratings.IEAT_RATING(ainteraction.ILP, achem.EATHuman)
					ainteraction.FishILP = WINPST.Ratings.IEAT_RATING(ainteraction.ILP, achem.EATMATC)
					'IARP
					ainteraction.IARP = WINPST.Ratings.IARP(achem.PARP, csoil.SARP, sgblRain, "NONE")
					ainteraction.FishIARP = WINPST.Ratings.IEAT_RATING(ainteraction.IARP, achem.EATSTV)
					'ISRP
					ainteraction.ISRP = WINPST.Ratings.ISRP(achem.PSRP, csoil.SSRP, sgblRain, "NONE")
					ainteraction.HumanISRP = WINPST.Ratings.IEAT_RATING(ainteraction.ISRP, achem.EATHuman)
					ainteraction.FishISRP = WINPST.Ratings.IEAT_RATING(ainteraction.ISRP, achem.EATMATC)

					'symbols
					ainteraction.symbolILP = WINPST.Ratings.symbolic_rating(ainteraction.ILP)
					ainteraction.symbolHumanILP = WINPST.Ratings.symbolic_rating(ainteraction.HumanILP)
					ainteraction.symbolFishILP = WINPST.Ratings.symbolic_rating(ainteraction.FishILP)
					ainteraction.symbolFishIARP = WINPST.Ratings.symbolic_rating(ainteraction.FishIARP)
					ainteraction.symbolIARP = WINPST.Ratings.symbolic_rating(ainteraction.IARP)
					ainteraction.symbolISRP = WINPST.Ratings.symbolic_rating(ainteraction.ISRP)
					ainteraction.symbolHumanISRP = WINPST.Ratings.symbolic_rating(ainteraction.HumanISRP)
					ainteraction.symbolFishISRP = WINPST.Ratings.symbolic_rating(ainteraction.FishISRP)
					List.Add(ainteraction)
					iSoilCount = iSoilCount + 1
				Next
				iChemcount = iChemcount + 1
				iSoilCount = 0
			Next

		Catch ex As Exception
			MessageBox.Show(If(ex.InnerException, ex).ToString)
		End Try
	End Sub

	Public Sub FillListViewInteractions(ByRef lview As ListView)
		Dim intItem As clsInteractionRating
		' Nine slots are allocated, but only slots 0 to 7 are filled, matching the eight rating
		' columns that follow the Interaction column.
		Dim strArray(8) As String
		lview.Items.Clear()
		' Titles are added only to a ListView that has no columns, so refilling the same view does
		' not duplicate the headers.
		If (lview.Columns.Count = 0) Then SetListViewColumnTitles(lview)
		For Each intItem In List
			Array.Clear(strArray, 0, strArray.Length)
			strArray(0) = intItem.symbolILP
			strArray(1) = intItem.symbolISRP
			strArray(2) = intItem.symbolIARP
			strArray(3) = intItem.symbolHumanILP
			strArray(4) = intItem.symbolFishILP
			strArray(5) = intItem.symbolHumanISRP
			strArray(6) = intItem.symbolFishISRP
			strArray(7) = intItem.symbolFishIARP
			WINPST.addListViewRow(lview, intItem.Name, strArray)
		Next
	End Sub

	Public Sub SetListViewColumnTitles(ByRef listView1 As ListView)
		listView1.Columns.Add("Interaction", 300, HorizontalAlignment.Left)
		listView1.Columns.Add("ILP", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("ISRP", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("IARP", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("LH-H", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("LH-F", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("SRH-H", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("SRH-F", 80, HorizontalAlignment.Left)
		listView1.Columns.Add("ARH-F", 80, HorizontalAlignment.Left)
	End Sub

	Public Sub CreateXMLFile()
		'This method creates the XML file
		GC.Collect()
		Dim theType As Type

		theType = Me.GetType()

		' Unlike the pesticide version, nothing here catches exceptions, so a file or
		' serialization failure reaches the caller; the rewind before ReadXml lets the data set
		' read what was just written.
		Dim mySerializer As New System.Xml.Serialization.XmlSerializer(theType)
		Using myStream As _
				 New System.IO.FileStream(Application.StartupPath & "\Interactions.xml", System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
		mySerializer.Serialize(myStream, Me)
		Dim myDataSet As New DataSet("Ratings")
		myStream.Position = 0
		myDataSet.ReadXml(myStream)

		End Using
	End Sub

	Public Sub SetReportOuterGroup(ByVal iSoilCount As Long)
		'Sets buckets for report grouping for 4 interactions per soil
		Dim ainteration As WINPST.clsInteractionRating
		Dim iCount As Integer
		' Each block holds iSoilCount * 4 records. Example: iSoilCount 2 gives blocks of 8, so
		' records 1–8 get GroupMe1 and records 9–16 get GroupMe2; with iSoilCount 0 the counter
		' never equals 0, so every record gets GroupMe1.
		Dim theCount As Integer = iSoilCount * 4
		Dim i As Integer = 1
		iCount = 1
		For Each ainteration In List
			ainteration.Group = "GroupMe" & i.ToString
			iCount = IIf(iCount = theCount, 1, iCount + 1)
			i = IIf(iCount = 1, i + 1, i)
		Next
	End Sub

	''' <summary>
	''' Selection sort on a 1-based Visual Basic Collection. For each position it finds the lowest
	''' (or highest) value of the named property among the remaining items, reading it late-bound
	''' through CallByName and comparing with &lt; or &gt;, then removes that item and reinserts it
	''' before position i. The strict comparison keeps the earliest of equal values, and the last
	''' position needs no pass.
	''' </summary>
	Public Sub SortCollection(ByVal col As Collection, _
							  ByVal psSortPropertyName As String, _
							    ByVal pbAscending As Boolean, _
							  Optional ByVal psKeyPropertyName As String = "")
		Dim vTempObj As Object
		Dim vLowVal As Object
		Dim vCompObj As Object
		Dim lLowObj As Integer
		Dim i As Integer
		Dim j As Integer
		Dim bProcess As Boolean
		Dim bCollectionKeyed As Boolean
		Dim sKey As String

		bCollectionKeyed = (psKeyPropertyName <> "")

		For i = 1 To col.Count - 1

			'Looking for the lowest (or highest) object before
			'making any changes to the collection order...
			vTempObj = col.Item(i)
			vLowVal = CallByName(vTempObj, psSortPropertyName, CallType.Get)
			lLowObj = i

			For j = i + 1 To col.Count

				vTempObj = col.Item(j)
				vCompObj = CallByName(vTempObj, psSortPropertyName, CallType.Get)

				If pbAscending Then
					bProcess = vCompObj < vLowVal
				Else
					bProcess = vCompObj > vLowVal
				End If

				If bProcess Then
					vLowVal = vCompObj
					lLowObj = j
				End If
				vTempObj = Nothing
			Next j

			If lLowObj <> i Then
				vTempObj = col.Item(lLowObj)
				col.Remove(lLowObj)
				If bCollectionKeyed Then
					sKey = CallByName(vTempObj, psKeyPropertyName, CallType.Get)
					' Removing an item drops its key, so the key is read again from the object and
					' restored on reinsertion; without this, later keyed lookups would fail.
					col.Add(vTempObj, sKey, i)
				Else
					col.Add(vTempObj, , i)
				End If

				vTempObj = Nothing
			End If
			vTempObj = Nothing

		Next i
	End Sub
End Class
