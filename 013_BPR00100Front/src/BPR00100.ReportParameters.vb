' Fills the parameters of the Crystal Reports document just before it prints, in the handler for
' the print button's R_SetParameter event. The first checked radio button picks one of three
' modes: summary, detail, or a single selected eForm. In the selected-eForm mode, GCTRANSCODE then
' picks the caption set. Data values come from the form's date pickers, text boxes and check
' boxes, and from the fields GCEFORMTYPE, GCTRXSTATUS, GCREALSTATUS and GCTRANSCODE, which are
' filled elsewhere in this partial class. Caption values come from the localized resources of
' BPR00100FrontResources through R_Utility.R_GetMessage.
Imports R_Common
Imports R_FrontEnd
Imports BIMASAKTI_LookUp
Imports BIMASAKTI_LookUp.Common
Imports ClientHelper
Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    ''''''''''''''' Print Proses Event ''''''''''''''''
    Private Sub btnPrint_R_SetParameter(ByRef poReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles btnPrint.R_SetParameter
        ' The mode checks form an If/ElseIf chain, so only the first checked radio button counts,
        ' and only its parameters are sent. If none of the three is checked, the report gets no
        ' parameters from this handler at all. Each parameter name must match one defined in the
        ' report layout for that mode.
        If rbSummaryReport.IsChecked = True Then

            ' Both period bounds reach the report as strings from setStringFromDateTime with
            ' DateTimeFormat.DateOnly, not as DateTime values. Any formula in the report that
            ' reads P_PERIODFROM or P_PERIODTO therefore works on text.
            poReport.SetParameterValue("P_PERIODFROM", setStringFromDateTime(dtpFrom.Value, DateTimeFormat.DateOnly))
            poReport.SetParameterValue("P_PERIODTO", setStringFromDateTime(dtpTo.Value, DateTimeFormat.DateOnly))


            '' translation process
            poReport.SetParameterValue("H_PERIODFROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_PERIODFROM"))
            ' Every H_ parameter is a caption, and its resource key is spelled the same as the
            ' parameter name. Adding a caption needs both a resource entry and a report parameter
            ' of that name. If only one is added, the two fall out of step.
            poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))
            poReport.SetParameterValue("H_EFORMTYPE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_EFORMTYPE"))
            poReport.SetParameterValue("H_TRANSACTIONSTATUS", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TRANSACTIONSTATUS"))

            ' These seven status captions (draft, open, in progress, approved, closed, rejected,
            ' canceled) are only sent in summary mode. The detail and selected-eForm layouts never
            ' receive them from this handler.
            poReport.SetParameterValue("H_DRAFT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_DRAFT"))
            poReport.SetParameterValue("H_OPEN", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_OPEN"))
            poReport.SetParameterValue("H_INPROGRESS", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_INPROGRESS"))
            poReport.SetParameterValue("H_APPROVED", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_APPROVED"))
            poReport.SetParameterValue("H_CLOSED", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_CLOSED"))
            poReport.SetParameterValue("H_REJECTED", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REJECTED"))
            poReport.SetParameterValue("H_CANCELED", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_CANCELED"))

        ElseIf rbDetailReport.IsChecked = True Then

            ' GCEFORMTYPE, GCTRXSTATUS and GCREALSTATUS are passed through as they stand. Whatever
            ' code fills them must run before printing, or the report gets their current values,
            ' which may be unset.
            poReport.SetParameterValue("P_EFORMTYPE", GCEFORMTYPE)

            ' The nested IIf picks the unit text in order. If rbUnit is checked, the value is
            ' txtUnit.Text. Otherwise, if cbAllUnit is checked, it is the localized "_AllUnit"
            ' message. Otherwise it is an empty string. For example, with rbUnit off and cbAllUnit
            ' on, the report shows the translated all-units text. IIf evaluates every argument, so
            ' R_GetMessage runs and txtUnit.Text is read even when they are not used.
            poReport.SetParameterValue("P_UNIT", IIf(rbUnit.IsChecked = True, txtUnit.Text, IIf(cbAllUnit.Checked = True, R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "_AllUnit"), "")))

            ' The transaction status and realization status come from class fields, not from
            ' controls read here. The detail report shows whatever those fields hold when printing
            ' starts.
            poReport.SetParameterValue("P_TRXSTAT", GCTRXSTATUS)
            poReport.SetParameterValue("P_REALSTAT", GCREALSTATUS)

            '' translation process
            poReport.SetParameterValue("H_EFORMTYPE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_EFORMTYPE"))
            ' Detail mode always sends these three captions, whatever the unit choice below. The
            ' remaining detail captions are sent inside the cbAllUnit branches.
            poReport.SetParameterValue("H_TRXSTAT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TRXSTAT"))
            poReport.SetParameterValue("H_REALSTAT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REALSTAT"))


            ' When all units are chosen, the period and the detail column captions are sent
            ' without P_TENANT. The Else path sends the same set plus P_TENANT from
            ' txtTenant.Text.
            If cbAllUnit.Checked = True Then

                ' The period bounds are sent again here, in the same DateOnly string form as in
                ' summary mode, so the detail layout can print its range.
                poReport.SetParameterValue("P_PERIODFROM", setStringFromDateTime(dtpFrom.Value, DateTimeFormat.DateOnly))
                poReport.SetParameterValue("P_PERIODTO", setStringFromDateTime(dtpTo.Value, DateTimeFormat.DateOnly))


                '' translation process
                poReport.SetParameterValue("H_PERIODFROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_PERIODFROM"))
                poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))

                ' These column captions (reference number and date, tenant, unit, working schedule
                ' date and time, status, from, realization status) make up the detail grid's
                ' headings.
                poReport.SetParameterValue("H_REFERENCENO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCENO"))
                poReport.SetParameterValue("H_REFERENCEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCEDATE"))
                poReport.SetParameterValue("H_TENANT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TENANT"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                poReport.SetParameterValue("H_TRANSACTIONSTATUS", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TRANSACTIONSTATUS"))
                ' H_FROM and H_RLZSTAT are sent in detail mode only. The selected-eForm layouts do
                ' not get them here.
                poReport.SetParameterValue("H_FROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_FROM"))
                poReport.SetParameterValue("H_RLZSTAT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_RLZSTAT"))

            Else

                ' Both values of cbAlleForm lead to the same parameters, including P_TENANT. The
                ' check box therefore does not change what this handler sends in detail mode.
                If cbAlleForm.Checked = False Then

                    ' Same period strings as the other detail branches, taken from dtpFrom and
                    ' dtpTo.
                    poReport.SetParameterValue("P_PERIODFROM", setStringFromDateTime(dtpFrom.Value, DateTimeFormat.DateOnly))
                    poReport.SetParameterValue("P_PERIODTO", setStringFromDateTime(dtpTo.Value, DateTimeFormat.DateOnly))


                    '' translation process
                    poReport.SetParameterValue("H_PERIODFROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_PERIODFROM"))
                    poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))

                    ' Same column caption list as the all-units branch, kept in the same order.
                    poReport.SetParameterValue("H_REFERENCENO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCENO"))
                    poReport.SetParameterValue("H_REFERENCEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCEDATE"))
                    poReport.SetParameterValue("H_TENANT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TENANT"))
                    poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                    poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                    poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                    poReport.SetParameterValue("H_TRANSACTIONSTATUS", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TRANSACTIONSTATUS"))
                    poReport.SetParameterValue("H_FROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_FROM"))
                    poReport.SetParameterValue("H_RLZSTAT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_RLZSTAT"))

                    ' P_TENANT is the raw text of txtTenant. If the box is empty, the report
                    ' receives an empty string rather than an all-tenants label, unlike P_UNIT.
                    poReport.SetParameterValue("P_TENANT", txtTenant.Text)

                Else
                    ' This is the cbAlleForm-checked path. It repeats the period parameters
                    ' unchanged from the branch above.
                    poReport.SetParameterValue("P_PERIODFROM", setStringFromDateTime(dtpFrom.Value, DateTimeFormat.DateOnly))
                    poReport.SetParameterValue("P_PERIODTO", setStringFromDateTime(dtpTo.Value, DateTimeFormat.DateOnly))


                    '' translation process
                    poReport.SetParameterValue("H_PERIODFROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_PERIODFROM"))
                    poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))

                    ' Same detail column captions as the sibling branches.
                    poReport.SetParameterValue("H_REFERENCENO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCENO"))
                    poReport.SetParameterValue("H_REFERENCEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_REFERENCEDATE"))
                    poReport.SetParameterValue("H_TENANT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TENANT"))
                    poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                    poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                    poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                    poReport.SetParameterValue("H_TRANSACTIONSTATUS", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TRANSACTIONSTATUS"))
                    poReport.SetParameterValue("H_FROM", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_FROM"))
                    poReport.SetParameterValue("H_RLZSTAT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_RLZSTAT"))

                    ' The tenant text box is sent here too, so the tenant filter shows even when
                    ' cbAlleForm is checked.
                    poReport.SetParameterValue("P_TENANT", txtTenant.Text)
                End If
            End If

        ElseIf rbSelectedeForm.IsChecked = True Then


            ' GCTRANSCODE picks the caption set for the selected eForm's layout. Only 110010,
            ' 110020, 110030 and 110040 are handled. Any other code sets no parameters in this
            ' mode.
            If GCTRANSCODE = "110010" Then


                ' The company name comes from U_GlobalVar.CompanyName, not from the selected
                ' record. Every handled eForm code sends it.
                poReport.SetParameterValue("P_COMPANYNAME", U_GlobalVar.CompanyName)

                '' translation process
                poReport.SetParameterValue("H_eFitOutWorkingPermit", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eFitOutWorkingPermit"))
                ' These captions cover the permit form's header, tenant and PIC, unit, phone,
                ' terms, working schedule, vendor block and the sign-off block.
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_eTenant", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eTenant"))
                poReport.SetParameterValue("H_ePICName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_ePICName"))
                ' H_UNIT, H_WORKINGSCHEDULEDATE, H_WORKINGSCHEDULETIME and H_TO reuse the same
                ' resource keys as the summary and detail captions. Changing those resource texts
                ' affects every layout.
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_ePhoneNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_ePhoneNo"))
                poReport.SetParameterValue("H_eTermandCondition", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eTermandCondition"))
                poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))
                poReport.SetParameterValue("H_eVendorName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorName"))
                poReport.SetParameterValue("H_eVendorPIC", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorPIC"))
                poReport.SetParameterValue("H_eVendorPhoneNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorPhoneNo"))
                ' The sign-off captions run from submitter through approver to acknowledgement.
                ' Together with the two below, they label the signature areas of the permit.
                poReport.SetParameterValue("H_eSubmittedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedBy"))
                poReport.SetParameterValue("H_eCompanyName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eCompanyName"))
                poReport.SetParameterValue("H_eSubmittedName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedName"))
                poReport.SetParameterValue("H_eSubmittedDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedDate"))
                poReport.SetParameterValue("H_eApprovedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eApprovedBy"))
                poReport.SetParameterValue("H_eFitOutName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eFitOutName"))
                poReport.SetParameterValue("H_eDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eDate"))
                poReport.SetParameterValue("H_eEngineeringName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eEngineeringName"))
                poReport.SetParameterValue("H_eAcknowledgedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eAcknowledgedBy"))

                ' H_eSecurityName and H_eGMOfficeName close the acknowledgement block and are sent
                ' for all three permit codes.
                poReport.SetParameterValue("H_eSecurityName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSecurityName"))
                poReport.SetParameterValue("H_eGMOfficeName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eGMOfficeName"))

            ElseIf GCTRANSCODE = "110020" Or GCTRANSCODE = "110030" Then

                ' Codes 110020 and 110030 share one parameter set. It differs from the 110010 set
                ' only in its title caption, H_eFitOutGoodsPermit instead of
                ' H_eFitOutWorkingPermit. A new caption for one permit layout has to be added to
                ' both branches if both layouts use it.
                poReport.SetParameterValue("P_COMPANYNAME", U_GlobalVar.CompanyName)

                '' translation process
                poReport.SetParameterValue("H_eFitOutGoodsPermit", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eFitOutGoodsPermit"))
                ' Reference, tenant, PIC, unit, phone and terms captions, as in the working-permit
                ' branch.
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_eTenant", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eTenant"))
                poReport.SetParameterValue("H_ePICName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_ePICName"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_ePhoneNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_ePhoneNo"))
                poReport.SetParameterValue("H_eTermandCondition", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eTermandCondition"))
                ' Schedule and vendor captions, identical in key and order to the 110010 branch.
                poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_TO"))
                poReport.SetParameterValue("H_eVendorName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorName"))
                poReport.SetParameterValue("H_eVendorPIC", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorPIC"))
                poReport.SetParameterValue("H_eVendorPhoneNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eVendorPhoneNo"))
                ' Sign-off block captions, matching the working-permit set.
                poReport.SetParameterValue("H_eSubmittedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedBy"))
                poReport.SetParameterValue("H_eCompanyName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eCompanyName"))
                poReport.SetParameterValue("H_eSubmittedName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedName"))
                poReport.SetParameterValue("H_eSubmittedDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSubmittedDate"))
                poReport.SetParameterValue("H_eApprovedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eApprovedBy"))
                poReport.SetParameterValue("H_eFitOutName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eFitOutName"))
                poReport.SetParameterValue("H_eDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eDate"))
                poReport.SetParameterValue("H_eEngineeringName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eEngineeringName"))
                poReport.SetParameterValue("H_eAcknowledgedBy", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eAcknowledgedBy"))

                ' The acknowledgement names end the goods-permit caption set, as they do for
                ' 110010.
                poReport.SetParameterValue("H_eSecurityName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eSecurityName"))
                poReport.SetParameterValue("H_eGMOfficeName", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eGMOfficeName"))

            ElseIf GCTRANSCODE = "110040" Then


                ' Code 110040 uses a smaller layout. It gets the company name and eight captions,
                ' with no tenant, vendor or sign-off block.
                poReport.SetParameterValue("P_COMPANYNAME", U_GlobalVar.CompanyName)

                '' translation process
                poReport.SetParameterValue("H_OvertimeRequest", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_OvertimeRequest"))
                ' Only the reference, unit, overtime date, zone, request text and overtime period
                ' captions are sent. The overtime layout's parameter list must match this set.
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_UNIT"))
                ' H_OvertimeRequestDate, H_Zone, H_Please and H_OvertimePeriod are used only by
                ' code 110040 in this handler.
                poReport.SetParameterValue("H_OvertimeRequestDate", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_OvertimeRequestDate"))
                poReport.SetParameterValue("H_Zone", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_Zone"))
                poReport.SetParameterValue("H_Please", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_Please"))
                poReport.SetParameterValue("H_OvertimePeriod", R_Utility.R_GetMessage(GetType(BPR00100FrontResources.Resources_Dummy_Class), "H_OvertimePeriod"))

            End If

        End If
    End Sub


End Class
