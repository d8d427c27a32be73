''' <summary>
''' Opens a help or reference PDF in a folder supplied by the caller, by starting a separate PDF
''' reader process. HelpInfoLiterature reads three ByRef request flags in order: manual, then
''' chapters, then literature. It acts only on the first flag that is set, so one call serves one
''' request. It then clears that flag and its index so the caller's variables do not ask for the
''' same document again. OpenPdfDocument is the single launch point that all three branches go
''' through.
''' </summary>
Public Class HelpDocLiterature
    Sub HelpInfoLiterature(strHelpLevelPath_Hil As String,
                           ByRef blnViweManual_Hil As Boolean,
                           ByRef blnViweChapters_Hil As Boolean, ByRef blnViewLiterature_Hil As Boolean,
                           ByRef intChapterIndex_Hil As Integer,
                           ByRef intLiteratureIndex_Hil As Integer)

        If blnViweManual_Hil Then
            OpenPdfDocument(strHelpLevelPath_Hil & "\UserManual.Pdf")
            blnViweManual_Hil = False
        ElseIf blnViweChapters_Hil Then
            ' The chapter index picks the file name Chapter_N.Pdf, so an index of 3 opens the help
            ' path plus "\Chapter_3.Pdf". A value outside 1 to 6 matches no case and opens
            ' nothing.
            Select Case intChapterIndex_Hil
                Case 1
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_1.Pdf")
                Case 2
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_2.Pdf")
                Case 3
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_3.Pdf")
                Case 4
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_4.Pdf")
                Case 5
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_5.Pdf")
                Case 6
                    OpenPdfDocument(strHelpLevelPath_Hil & "\Chapter_6.Pdf")
            End Select
            ' The index and flag are reset even when no case matched, so a bad index is dropped
            ' rather than kept for a later call.
            intChapterIndex_Hil = 0
            blnViweChapters_Hil = False
        ElseIf blnViewLiterature_Hil Then
            ' Literature indexes 1 to 6 each map to one fixed document name, and any other value
            ' opens nothing.
            Select Case intLiteratureIndex_Hil
                Case 1
                    OpenPdfDocument(strHelpLevelPath_Hil & "\HydraulicsOfLinearMoveSystems_I.Pdf")
                Case 2
                    OpenPdfDocument(strHelpLevelPath_Hil & "\HydraulicsOfLinearMoveSystems_II.Pdf")
                Case 3
                    OpenPdfDocument(strHelpLevelPath_Hil & "\HydraulicsOfLinearMoveSystems_III.Pdf")
                Case 4
                    OpenPdfDocument(strHelpLevelPath_Hil & "\AnalysisOfPressureProfilesOfLinearMoveLaterals.Pdf")
                Case 5
                    OpenPdfDocument(strHelpLevelPath_Hil & "\CenterPivotIrrigationManagementHandBook.Pdf")
                Case 6
                    OpenPdfDocument(strHelpLevelPath_Hil & "\DesignOperationOfSprinklerSystems.Pdf")
            End Select
            blnViewLiterature_Hil = False
            intLiteratureIndex_Hil = 0
        End If

    End Sub

    Private Sub OpenPdfDocument(file As String)
        Dim psi As New ProcessStartInfo
        psi.FileName = "AcroRd32.exe"
        ' The path is wrapped in quotes so that spaces in the folder or file name stay inside one
        ' argument, for example "C:\My Help\UserManual.Pdf".
        psi.Arguments = """" & file & """"
        Process.Start(psi)
    End Sub
End Class
