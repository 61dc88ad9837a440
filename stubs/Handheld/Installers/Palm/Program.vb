' Stands in for the Palm OS installers that AutoFilePlus's setup_install_type runs: CondReg.exe
' (registers the HotSync conduit) and CASLCopy.exe (queues AutoFile_Installer.prc for the next
' HotSync). There is no Palm handheld here, so it exits at once with success. Installers.targets
' places it under both names.
Module Program

    Sub Main()
    End Sub

End Module
