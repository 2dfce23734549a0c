Imports R_Common
Imports R_FrontEnd

''' <summary>
''' Queues a dialog's e-mail to a user through the e-mail engine (R_EmailEngineClient) and returns
''' its e-mail ID; a {2} left in the body is filled with the user's new password by the batch that
''' sets it (SAM01200Back).
''' </summary>
Public Class EmailCls
    Public Function sendEmail(poUser As SAM01200ServiceRef.SAM01200UserDTO, poParam As EmailParam, pcCompId As String, pcUserId As String) As String
        Return New R_EmailEngineClient().R_SaveEmail(New R_EmailEngineFrontPar With {
            .COMPANY_ID = pcCompId, .USER_ID = pcUserId, .PROGRAM_ID = "SAM01200",
            .Message = New R_EmailEngineMessage With {.EMAIL_FROM = poParam.cEmailFrom, .EMAIL_TO = poUser._CEMAIL_ADDRESS, .EMAIL_CC = "", .EMAIL_BCC = "",
                                                      .EMAIL_SUBJECT = poParam.cSubject, .EMAIL_BODY = poParam.cBody, .FLAG_HTML = True},
            .Attachments = New List(Of R_EmailEngineFrontFile), .Embeddeds = New List(Of R_EmailEngineFrontFile)})
    End Function
End Class
