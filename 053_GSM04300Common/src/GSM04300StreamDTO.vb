''' <summary>
''' Holds one product record for serializable transfer, grouping identity and naming, journal group
''' and category codes, unit and conversion-factor settings, tax codes, quantity limits, flags, a
''' photo byte array, audit stamps, stock quantities and values, and last-activity dates. The
''' last-activity dates are kept as strings, while the create and update stamps are typed as Date.
''' The empty constructor adds no logic. The Journal and Category auto-properties are each
''' initialized to a new empty list when an instance is built, so they start non-Nothing. Both lists
''' hold this same type, so a record can carry nested records, and each nested record starts with
''' empty lists of its own.
''' </summary>
<Serializable()> Public Class GSM04300StreamDTO
    Public Property CPRODUCT_ID() As String
    Public Property CPRODUCT_NAME() As String
    Public Property CPRODUCT_NAME_ALIAS() As String
    Public Property CJRNGRP_CODE() As String
    Public Property CJRNGRP_NAME() As String
    Public Property CCATEGORY_CODE() As String
    Public Property CCATEGORY_DESC() As String
    Public Property CCATEGORY_TYPE() As String
    Public Property CSCATEGORY_CODE() As String
    Public Property CSCATEGORY_DESC() As String
    Public Property CUNIT1() As String
    Public Property CUNIT2() As String
    Public Property CUNIT3() As String
    Public Property NCONV_FACTOR1() As Decimal
    Public Property NCONV_FACTOR2() As Decimal
    Public Property CPURCHASE_UNIT() As String
    Public Property CUNIT_STAKE() As String
    Public Property NCONV_FACTOR_STAKE() As Decimal
    Public Property NYIELD_PCT() As Decimal
    Public Property ILEAD_TIME() As Byte
    Public Property CUNIT_RECIPE() As String
    Public Property NCONV_FACTOR_RECIPE() As Decimal
    Public Property NQTY_MINIMUM() As Decimal
    Public Property CTAX_CODE1() As String
    Public Property CTAX_CODE2() As String
    Public Property CTAX_NAME1() As String
    Public Property CTAX_NAME2() As String
    Public Property NQTY_REORDER() As Decimal
    Public Property NQTY_MAXIMUM() As Decimal
    Public Property LIN_FLAG() As Boolean
    Public Property LOUT_FLAG() As Boolean
    Public Property LBUY_FLAG() As Boolean
    Public Property OPHOTO() As Byte()
    Public Property CUPC() As String
    Public Property LACTIVE_FLAG() As Boolean
    Public Property CCREATE_BY() As String
    Public Property DCREATE_DATE() As Date
    Public Property CUPDATE_BY() As String
    Public Property DUPDATE_DATE() As Date
    Public Property NQTY_ONHAND() As Decimal
    Public Property NQTY_PREIN() As Decimal
    Public Property NQTY_PREOUT() As Decimal
    Public Property NQTY_RESERVE() As Decimal
    Public Property NQTY_ORDER() As Decimal
    Public Property NREPLACEMENT_COST() As Decimal
    Public Property NVALUE_ONHAND() As Decimal
    Public Property CLAST_PURCHASE_DATE() As String
    Public Property NLAST_PURCHASE_PRICE() As Decimal
    Public Property CLAST_RECEIVED_DATE() As String
    Public Property NLAST_RECEIVED_PRICE() As Decimal
    Public Property CLAST_ISSUE_DATE() As String
    Public Property NLAST_ISSUE_COST() As Decimal
    Public Property CLAST_STAKE_DATE() As String
    Public Property CLAST_MOVE_DATE() As String
    Public Sub New()
    End Sub
    Public Property Journal() As New List(Of GSM04300StreamDTO)
    Public Property Category() As New List(Of GSM04300StreamDTO)

End Class
