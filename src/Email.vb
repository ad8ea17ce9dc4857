' Drives Outlook through late-bound COM to compose one mail: set the public fields, attach files,
' then call Show to copy them onto the item and open it.
Option Explicit On 

Public Class Email
    Private ns As Object
    Private app As Object
    Private message As Object
    Public Recipient, CC, BCC As String
    Public Subject As String
    Public Body As String

    Private nullObject = Type.Missing
    Public Sub New()
        app = CreateObject("Outlook.Application")
        message = app.CreateItem(0)
    End Sub

    Public Sub Close()
        app = Nothing
        ns = Nothing
    End Sub

    Public Sub AttachFile(ByVal fileName As String)
        ' An empty name is skipped instead of being passed to Outlook.
        If (fileName <> "") Then
            message.Attachments.Add(fileName)
        End If
    End Sub

    Public Sub Show()
        Try
            With message
                .To = Recipient
                .CC = CC
                .BCC = BCC
                .Subject = Subject
                .Body = Body
                ' False opens the window non-modally, so Show returns without waiting for the
                ' user.
                .Display(False)
            End With
        Catch e As Exception
            Throw e
        End Try
    End Sub
End Class
