' STAND-IN for Visual Basic's ChDrive, compiled into the program: Mono's ChDrive throws
' ArgumentException for a path with no drive letter. Such a path is left alone; any other is
' handed to Visual Basic's own ChDrive.
Module ChDriveStandIn
    Sub ChDrive(ByVal Drive As String)
        If Drive Like "[A-Za-z]" OrElse Drive Like "[A-Za-z]:*" Then Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
    End Sub
End Module
