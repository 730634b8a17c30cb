' Tells a property grid that a string property has a list of standard values and accepts only
' values from that list. Both answers are the same for every context.
Imports System.ComponentModel

Namespace ZallaLor.ValraVo.Properties.TypeConverters
	Public Class ConverterGeneric
		Inherits StringConverter

		Public Overloads Overrides Function _
	   GetStandardValuesSupported(ByVal context As  _
	   ITypeDescriptorContext) As Boolean

			Return True

		End Function

		Public Overloads Overrides Function _
	   GetStandardValuesExclusive(ByVal context As  _
	   ITypeDescriptorContext) As Boolean

			Return True

		End Function

	End Class
End Namespace
