' Declares a WCF mail-merge contract: one operation lists templates as R_MailMergePar values, and
' the other returns a document as a raw byte array.
Imports System.ServiceModel
Imports R_Common

Namespace R_Common
    <R_BindingMode(eBindingMode.Regular)>
    <ServiceContract()>
    Public Interface IR_MailMergeService
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_LoadMailMergeTemplateList(poMailMergePar As R_MailMergePar) As List(Of R_MailMergePar)

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function R_LoadMailMergeDoc(poMailMergePar As R_MailMergePar) As Byte()

    End Interface
End Namespace
