' Holds pivot template parameters as a serializable record, and defines an attribute that carries
' one eBindingMode value set through its constructor.
Imports System.ServiceModel
Imports R_Common


Namespace R_Common
<Serializable()>
Public Class R_PivotPar
	Public Property CCOMPANY_ID As String
	Public Property CUSER_ID As String
	Public Property CPROGRAM_ID As String
	Public Property CTEMPLATE_ID As String
	Public Property LTEMPLATE_BROADCAST As Boolean
	''' <summary>
	''' Template content is kept as raw bytes, which this class never interprets.
	''' </summary>
	Public Property OTEMPLATE_DATA As Byte()
	Public Property CBY As String
End Class

Public Class R_BindingModeAttribute
	Inherits System.Attribute

	Public Property BindingMode As eBindingMode

	Public Sub New(peBindingMode As eBindingMode)
		BindingMode = peBindingMode
	End Sub
End Class
End Namespace
