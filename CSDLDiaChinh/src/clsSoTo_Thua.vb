' Stores a SoTo and SoThua pair of strings and formats it as SoThua followed by SoTo in
' parentheses.
Option Strict Off
Option Explicit On
Friend Class clsSoTo_Thua
	Public SoTo As String
	Public SoThua As String
	
	Public Sub New(ByVal So_To As String, ByVal So_Thua As String)
		SoTo = So_To
		SoThua = So_Thua
	End Sub
	
	Public Overrides Function ToString() As String
		' With SoTo "5" and SoThua "12", this returns "12 (5)", which a list control shows as the
		' item's text.
		ToString = SoThua & " (" & SoTo & ")"
	End Function
End Class
