''' <summary>
''' Unit combo row of GSM04300: the unit box position and its text. The position is a Byte, as the
''' record's iPurchaseUnit that the combo's SelectedValue is bound to, so that a bound value finds its row.
''' </summary>
<Serializable()>
Public Class GSM04300ComboBoxDTO
    Public Property iCode As Byte
    Public Property cDescription As String
End Class

''' <summary>
''' One row of the "Sheet1" product import of GSM043001, in sheet column order.
''' </summary>
<Serializable()>
Public Class ExcelDTO
    Public Property ProductID As String
    Public Property ProductName As String
    Public Property JournalGrpCd As String
    Public Property Unit1 As String
    Public Property CategoryID As String
    Public Property SubCategoryID As String
End Class

''' <summary>
''' Preview row of the product import (GSM043001), with the looked-up descriptions.
''' </summary>
<Serializable()>
Public Class GSM04300GridDTO
    Public Property CPRODUCT_ID As String
    Public Property CPRODUCT_NAME As String
    Public Property CJRNGRP_CODE As String
    Public Property CJRNGRP_NAME As String
    Public Property CUNIT1 As String
    Public Property CCATEGORY_CODE As String
    Public Property CCATEGORY_DESC As String
    Public Property CSCATEGORY_CODE As String
    Public Property CSCATEGORY_DESC As String
End Class

''' <summary>
''' Product row of the import batch (BinaryFormatter bytes read by GSM04300Back.GSM04300Cls).
''' </summary>
<Serializable()>
Public Class GSM04300CommonDTO
    Public Property CPRODUCT_ID As String
    Public Property CPRODUCT_NAME As String
    Public Property CUNIT1 As String
    Public Property CJRNGRP_CODE As String
    Public Property CCATEGORY_CODE As String
    Public Property CSCATEGORY_CODE As String
End Class

''' <summary>
''' A product row of the print (GSM043004), streamed by GetDataReport.
''' </summary>
<Serializable()>
Public Class GSM04300ReportDTO
    Inherits GSM04300StreamDTO
End Class
