''' <summary>
''' Holds point pairs, each with a radius and two angles, plus a list that rejects repeated pairs.
''' CLumiere stores raw coordinates and radius and returns them multiplied by its own zoom factor,
''' while the angles come back unscaled. CLumieres wraps an ArrayList. Its Add compares endpoints
''' rounded to two decimals in either direction, rounds the stored endpoints, then either appends
''' the object or removes an entry by ID. Lookups go by ID or by position.
''' </summary>
Public Class CLumiere
	'**************************************************************************************************
	'***Coordonées X,Y d'un point
	Friend _X1 As Single
	Friend _Y1 As Single
	Friend _X2 As Single
	Friend _Y2 As Single
	Friend _RAYON As Single
	'*****ZOOM:****Taux d'aggrandissement ou de retensissement de la vue!
	Friend _Zoom As Single = 1
	Friend _AngleDep As Single
	Friend _AngleEcart As Single

	Public ID As Integer

	Public Property Zoom() As Single
		Get
			Return _Zoom
		End Get
		Set(ByVal Value As Single)
			_Zoom = Value
		End Set
	End Property

	Public Property X1() As Single
		Get
			' Scaled on read but stored raw on write, so reading a value and writing it back
			' multiplies it by the zoom again; with zoom 2 and raw 3 it reads 6, and assigning 6
			' stores 6.
			Return _X1 * _Zoom
		End Get
		Set(ByVal Value As Single)
			_X1 = Value
		End Set
	End Property
	Public Property Y1() As Single
		Get
			Return _Y1 * _Zoom
		End Get
		Set(ByVal Value As Single)
			_Y1 = Value
		End Set
	End Property

	Public Property X2() As Single
		Get
			Return _X2 * _Zoom
		End Get
		Set(ByVal Value As Single)
			_X2 = Value
		End Set
	End Property
	Public Property Y2() As Single
		Get
			Return _Y2 * _Zoom
		End Get
		Set(ByVal Value As Single)
			_Y2 = Value
		End Set
	End Property

	Public Property AngleDep() As Single
		Get
			Return _AngleDep
		End Get
		Set(ByVal Value As Single)
			_AngleDep = Value
		End Set
	End Property
	Public Property AngleEcart() As Single
		Get
			Return _AngleEcart
		End Get
		Set(ByVal Value As Single)
			_AngleEcart = Value
		End Set
	End Property


	Public Property RAYON() As Single
		Get
			Return _RAYON * _Zoom
		End Get
		Set(ByVal Value As Single)
			_RAYON = Value
		End Set
	End Property


End Class

Public Class CLumieres
	Implements System.Collections.IEnumerable, System.Collections.ICollection
	'COLLECTION DES LUMIERES*:*Tableau dynamique de petits objets CLumiere"
	Private _Lumieres As ArrayList

	Public Sub New()
		_Lumieres = New ArrayList
	End Sub
	Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
		Get
			Return _Lumieres.Count
		End Get
	End Property

	Public Sub Add(ByRef Vobj As CLumiere)


		Dim i As Integer
		Dim existe As Boolean = False
		For i = 0 To _Lumieres.Count - 1
			Dim theLumiere As CLumiere

			theLumiere = CType(_Lumieres(i), CLumiere)
			With theLumiere

				' Same endpoints in the same order after rounding to two decimals; 1.234 and
				' 1.2349 both compare as 1.23.
				If (Math.Round(Vobj._X1, 2) = Math.Round(._X1, 2) And Math.Round(Vobj._Y1, 2) = Math.Round(._Y1, 2)) And _
				(Math.Round(Vobj._X2, 2) = Math.Round(._X2, 2) And Math.Round(Vobj._Y2, 2) = Math.Round(._Y2, 2)) Then
					existe = True
				End If
				' Reversed endpoints count as the same pair.
				If ((Math.Round(Vobj._X2, 2) = Math.Round(._X1, 2) And Math.Round(Vobj._Y2, 2) = Math.Round(._Y1, 2)) And _
				(Math.Round(Vobj._X1, 2) = Math.Round(._X2, 2) And Math.Round(Vobj._Y1, 2) = Math.Round(._Y2, 2))) Then
					existe = True
				End If
			End With
		Next
		' Rounding goes through the raw fields, so the zoom does not enter the stored values.
		Vobj.X1 = Math.Round(Vobj._X1, 2)
		Vobj.Y1 = Math.Round(Vobj._Y1, 2)
		Vobj.X2 = Math.Round(Vobj._X2, 2)
		Vobj.Y2 = Math.Round(Vobj._Y2, 2)
		If Not existe Then
			_Lumieres.Add(Vobj)
		Else
			' On a match nothing is added; instead the first stored entry carrying the incoming ID
			' is removed, if there is one.
			Remove(Vobj.ID)
		End If
	End Sub

	Public Sub Remove(ByVal ID As Integer)

		Dim i As Integer
		For i = 0 To _Lumieres.Count - 1
			Dim theLumiere As CLumiere

			theLumiere = CType(_Lumieres(i), CLumiere)

			If theLumiere.ID = ID Then
				_Lumieres.RemoveAt(i)
				' Stops after the first removal, so one entry goes per call; continuing would
				' index past the shortened list.
				Exit For
			End If
		Next i
	End Sub

	Public Function GetByID(ByVal ID_obj As Integer) As CLumiere
		Dim i As Integer
		Dim theLumiere As CLumiere
		GetByID = Nothing
		For i = 0 To _Lumieres.Count - 1

			theLumiere = CType(_Lumieres(i), CLumiere)

			If theLumiere.ID = ID_obj Then
				' No early exit, so with repeated IDs the last match is returned, and Nothing when
				' none match.
				GetByID = theLumiere
			End If
		Next i
	End Function


	Public Sub DeSelect()
		Dim i As Integer
		Dim theLumiere As CLumiere
		For i = 0 To _Lumieres.Count - 1
			theLumiere = CType(_Lumieres(i), CLumiere)
		Next i
	End Sub


	Default Public ReadOnly Property Item(ByVal Key As Integer) As CLumiere
		Get
			Try
				Dim theLumiere As CLumiere
				theLumiere = CType(_Lumieres(Key), CLumiere)
				Return theLumiere
			Catch
				' An index outside the list returns Nothing instead of throwing.
				Return Nothing
			End Try
		End Get
	End Property


	Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
	End Sub

	Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
		Get
			Return False
		End Get
	End Property

	Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
		Get
			Return Nothing
		End Get
	End Property

	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		Return Nothing
	End Function
End Class
