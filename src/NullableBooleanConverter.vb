' Extends the Boolean type converter with an unset state: the standard value list offers "(null)"
' beside True and False, and ConvertFrom turns that text back into Nothing.
Imports System.ComponentModel

Public Class NullableBooleanConverter
	Inherits BooleanConverter
	''' <summary>
	''' Shared by all instances; filled on the first GetStandardValues call and returned unchanged
	''' afterwards.
	''' </summary>
	Private Shared values As StandardValuesCollection
	Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
		If TypeOf value Is String Then
			Dim stringValue As String = CStr(value)
            ' Null, empty or "(null)" text means unset; any other text is passed
            ' to the base Boolean parse.
            If String.IsNullOrEmpty(stringValue) OrElse stringValue = "(null)" Then
                Return Nothing
            End If
        End If
        Return MyBase.ConvertFrom(context, culture, value)
    End Function

    Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        If (values Is Nothing) Then
            ' "(null)" is a string entry, so choosing it comes back through ConvertFrom's string
            ' branch as Nothing.
            values = New StandardValuesCollection(New Object() {"(null)", True, False})
        End If
        Return values
    End Function
End Class
