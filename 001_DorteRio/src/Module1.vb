' Command-line entry point: the first argument names an action, and later arguments carry its
' data, often as comma-separated lists packed into one argument. Main dispatches to the Install,
' Activate, Update and Common helpers, or does simple file copies and deletes itself. Any
' exception, including too few arguments or a value that fails to parse, is caught and shown in a
' message box. An unknown action does nothing.
Imports DorteRio.Common

Module Module1

    Sub Main(CmdArgs() As String)

        Try
            Select Case CmdArgs(0)
                Case "SetRegistry"
                    SetRegistry(CmdArgs(1))
                Case "Install"
                    ' The use limit is enabled only when argument 3 parses as True and argument 4
                    ' is a date; otherwise Today is passed with the limit off. Both branches read
                    ' argument 5, so six arguments are needed. For example, Install Math,English
                    ' 2.0 False - True installs two subjects with no limit and the cloud flag set.
                    If Boolean.Parse(CmdArgs(3)) = True AndAlso IsDate(CmdArgs(4)) = True Then
                        Install.Install(CmdArgs(1) _
                                        , CmdArgs(2) _
                                        , True _
                                        , CDate(CmdArgs(4)) _
                                        , Boolean.Parse(CmdArgs(5)))
                    Else
                        Install.Install(CmdArgs(1) _
                                        , CmdArgs(2) _
                                        , False _
                                        , Today() _
                                        , Boolean.Parse(CmdArgs(5)))

                    End If
                Case "Uninstall"
                    Install.Uninstall(CmdArgs(1))
                Case "UninstallAll"
                    Install.UninstallAll()
                Case "Activate"
                    Activate.Activate(CmdArgs(1), CmdArgs(2))
                Case "Unactivate"
                    Activate.Unactivate(CmdArgs(1))
                Case "ChangeVersion"
                    Update.ChangeVersion(CmdArgs(1))
                Case "psInitialSettings"
                    ' All four settings travel in one argument, split on commas into Boolean,
                    ' text, Boolean and Boolean in that order.
                    Dim arrSplit() As String = CmdArgs(1).Split(",")
                    psInitialSettings(Boolean.Parse(arrSplit(0)), _
                                      arrSplit(1), _
                                      Boolean.Parse(arrSplit(2)), _
                                      Boolean.Parse(arrSplit(3)))
                Case "psInitialSettings_SchoolID"
                    ' Any argument count other than exactly two, including extra arguments, passes
                    ' an empty school ID.
                    If CmdArgs.Length = 2 Then
                        Common.psInitialSettings_SchoolID(CmdArgs(1))
                    Else
                        Common.psInitialSettings_SchoolID("")
                    End If

                Case "psInitialSettings_PremiumSystem"
                    Common.psInitialSettings_PremiumSystem(CBool(CmdArgs(1)))
                Case "psInitialSettingsClear"
                    Common.psInitialSettingsClear()
                Case "FileCopy"
                    Dim arrayIn As String() = CmdArgs(1).Split(",")

                    For Each FileIn As String In arrayIn

                        ' Each item is split on every hyphen and only the first two pieces are
                        ' used; the first piece becomes Common.FileCopy's first argument.
                        Dim pTo As String = FileIn.Split("-")(0)
                        Dim pFrom As String = FileIn.Split("-")(1)

                        Common.FileCopy(pTo, pFrom)
                    Next

                Case "FileDelete"
                    If System.IO.File.Exists(CmdArgs(1)) = True Then Kill(CmdArgs(1))

                Case "FileCopy2"
                    Dim pFrom As String = CmdArgs(1)
                    Dim pTo As String = CmdArgs(2)
                    Dim arrayFileNameFrom As String() = CmdArgs(3).Split(",")
                    Dim arrayFileNameTo As String() = CmdArgs(4).Split(",")

                    ' The two name lists pair by index and the From list sets the count, so a
                    ' shorter To list throws and the message box reports it. Missing sources are
                    ' skipped and existing targets are overwritten.
                    For iFile As Integer = 0 To arrayFileNameFrom.Count - 1

                        Dim pIn As String = pFrom & "\" & arrayFileNameFrom(iFile)
                        Dim pOut As String = pTo & "\" & arrayFileNameTo(iFile)

                        If System.IO.File.Exists(pIn) = True Then
                            System.IO.File.Copy(pIn, pOut, True)
                        End If

                    Next

            End Select

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

End Module
