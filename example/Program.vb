Imports System.ComponentModel
Imports WinControls.ListView

Public Class Settings
	<TypeConverter(GetType(NullableBooleanConverter))>
	Public Property Checked As Boolean?
End Class

Public Module Program
	Public Sub Main(ByVal args As String())
		' Reads the converter through TypeDescriptor, so the TypeConverter attribute on
		' Settings.Checked decides which converter is used.
		Dim converter As TypeConverter = TypeDescriptor.GetProperties(GetType(Settings))("Checked").Converter
		For Each value As Object In converter.GetStandardValues()
			Console.WriteLine(converter.ConvertToString(value))
		Next
		For Each arg As String In args
			Try
				' A Nothing result, such as from empty text, prints as (null); unrecognized text
				' raises FormatException instead.
				Console.WriteLine(arg & " -> " & If(converter.ConvertFromString(arg), "(null)"))
			Catch ex As FormatException
				Console.WriteLine(arg & " -> " & ex.Message)
			End Try
		Next
	End Sub
End Module
