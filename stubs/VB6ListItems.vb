' Stand-in for the one member of the VB6 compatibility library that UpdateForm calls
' (VB6.GetItemString). That library is not on Mono and not served by NuGet.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
	Friend Module ListItems
		' The text of the combo box's item at that index.
		Public Function GetItemString(ByVal list As ComboBox, ByVal index As Integer) As String
			Return list.GetItemText(list.Items(index))
		End Function
	End Module
End Namespace
