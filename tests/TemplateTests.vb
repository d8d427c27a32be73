''' <summary>
''' Loads every template, three configurations with 6 to 12 spans each, straight through InputData
''' and checks that none raises a dialog or the error flag. The dictionary maps each folder name to
''' the configuration text the reader takes. Each case gets its own temporary folder made current
''' with ChDir, because the reader opens InputData_LinLat.Inp from there. The counts must fit:
''' length 20 per span, one table row per link, one more node than links, half as many segments as
''' links, one emitter per segment, and column 5 at row index links equal to the length.
''' </summary>
Public Class TemplateTests

    <Fact>
    Sub EveryTemplateIsReadWithoutAnErrorReportAndGivesItsDeclaredCounts()
        Dim configurations As New Dictionary(Of String, String) From {
            {"DrptubePrvEmitter", "Droptube-Prv-Emitter"}, {"DrptubeEmitter", "Droptube-Emitter"}, {"EmitterOnLat", "Emitter-On-Lateral"}}
        For Each configuration As KeyValuePair(Of String, String) In configurations
            For spans As Integer = 6 To 12
                ChDir(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dorvavel_" & Guid.NewGuid().ToString("N"))).FullName)
                File.Copy(Template(configuration.Key, spans), "InputData_LinLat.Inp")
                Dim head, setPressure, margin, maxInlet, temperature, length, diameter, spanLength, spanAlt, tower, droptube, clearance As Double
                Dim spanCount, links, nodes, segments, emitters, nonTabular, tableRows As Integer
                Dim table(2000, 23) As Double
                Dim isError As Boolean
                Using answerer As New DialogAnswerer()
                    Dim reader As New InputData(configuration.Value, False)
                    reader.GetInputData(head, setPressure, margin, maxInlet, temperature, length, diameter, spanLength, spanAlt, tower, droptube, clearance,
                                        spanCount, links, nodes, segments, emitters, table, nonTabular, tableRows, isError)
                    Assert.Empty(answerer.Captions)
                End Using
                Dim name As String = configuration.Key & " " & spans
                Assert.False(isError, name)
                ' For 6 spans this means a length of 120, 96 links and table rows, 97 nodes, and
                ' 48 segments and emitters.
                Assert.True(spans = spanCount AndAlso length = 20 * spans AndAlso tableRows = links AndAlso nodes = links + 1 AndAlso
                            segments = links \ 2 AndAlso emitters = segments AndAlso table(links, 5) = length, name)
            Next
        Next
    End Sub

End Class
