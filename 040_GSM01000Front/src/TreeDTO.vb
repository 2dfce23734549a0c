Imports GSM01000Common
Imports Telerik.WinControls.Enumerations
''' <summary>
''' Data Transfer Object Tree
''' </summary>
Public Class TreeDTO
    Inherits GSM01000DeptListDTO

    ''' <summary>
    ''' Telerik three-state checkbox value: On, Off or Indeterminate, not a Boolean.
    ''' </summary>
    Public Property lAssign As ToggleState

End Class
