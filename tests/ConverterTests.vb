Imports WinControls.ListView
Imports Xunit

Public Class ConverterTests
	Private ReadOnly converter As New NullableBooleanConverter

	<Fact>
	Public Sub ConvertsText()
		' Empty text and the literal (null) both yield Nothing; unrecognized text must throw
		' FormatException.
		Assert.Null(converter.ConvertFromString(""))
		Assert.Null(converter.ConvertFromString("(null)"))
		Assert.True(converter.ConvertFromString("True"))
		Assert.Throws(Of FormatException)(Function() converter.ConvertFromString("maybe"))
	End Sub

	<Fact>
	Public Sub OffersNullTrueFalse()
		' Order is checked: the null choice is the string (null), followed by the two Booleans.
		Assert.Equal(New Object() {"(null)", True, False}, converter.GetStandardValues())
	End Sub
End Class
