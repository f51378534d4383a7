''' <summary>
''' Runs the sign-in form's message loop; closing that form ends the program.
''' </summary>
Module Start
    Sub Main()
        Application.Run(My.Forms.frm_Login)
    End Sub
End Module
