' REPLACEMENT: a small working stand-in for the hydraulic simulation module HydrSimLaterals.exe,
' which DorvaVel starts from its own folder and which is not part of this repository. It reads
' Projects/LatHydrProjectConfiguration.Dat and the project's InputData_LinLat.Dat, solves the
' lateral for the given total head at its inlet, and writes the run-time status report, the
' output table and the three chart data files in the layouts that DorvaVel reads.
'
' The lateral is marched from the distal end upstream: the emitter discharges are summed into the
' lateral pipe segments, and the distal head is iterated (bisection) until the computed inlet
' head meets the given one. Friction follows Darcy-Weisbach (64/Re when laminar, Swamee-Jain
' above), local losses are K times the velocity head, and an emitter passes q = K h^b (L/s, m).
Module HydrSimLaterals

    Private Const Gravity As Double = 9.81
    Private Const GallonsPerMinutePerLitrePerSecond As Double = 15.850323

    ''' <summary>One row of the input table and what the computation finds for it.</summary>
    Private Class Link
        Public Data(23) As Double
        Public Discharge As Double            ' L/s through the link
        Public HeadDiff As Double             ' m across the emitter
        Public PrvInlet As Double             ' m, pressure at the Prv inlet
        Public PrvMode As Integer             ' 0 no Prv, 1 active, 2 passive
        Public VelocityHead, FrictionFactor, Friction, Local As Double
        Public HeadUp, HeadDn As Double       ' total heads (m)

        Public ReadOnly Property IsEmitter As Boolean
            Get
                Return Data(13) > 0.0000000001
            End Get
        End Property
    End Class

    Private links As New List(Of Link)
    Private isPrv As Boolean
    Private totalHead, setPressure, margin, maxInletPressure, viscosity As Double
    Private lateralDiameter, downstreamFlow As Double   ' the lateral at the junction being fed (mm, L/s)

    Function Main() As Integer
        Dim configuration As String() = File.ReadAllLines(Path.Combine("Projects", "LatHydrProjectConfiguration.Dat"))
        Dim configOption As Integer = Integer.Parse(configuration(0).Trim())
        Dim projectDir As String = Path.Combine("Projects", {"DrptubePrvEmitter", "DrptubeEmitter", "EmitterOnLat"}(configOption - 1), configuration(1).Trim())
        isPrv = configOption = 1
        For Each earlier As String In {"OutputData_LinLat.Out", "Chart_ElvHglEgl.Dat", "Chart_EmitterPrvInletSetPres.Dat", "Chart_FhlLhlVelH.Dat"}
            File.Delete(Path.Combine(projectDir, earlier))
        Next
        ReadInput(Path.Combine(projectDir, "InputData_LinLat.Dat"))

        Dim status, linkIndex, nodeIndex As Integer
        Dim inletHead As Double = Solve(status, linkIndex, nodeIndex)
        If status = 0 Then WriteResults(projectDir, inletHead)
        File.WriteAllLines(Path.Combine("Projects", "HydrSimRunTimeErrStatusReport.Dat"), {status.ToString(), linkIndex.ToString(), nodeIndex.ToString()})
        Return 0
    End Function

    Private Function Number(text As String) As Double
        Return Double.Parse(text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture)
    End Function

    Private Sub ReadInput(file As String)
        Dim lines As New Queue(Of String)(IO.File.ReadAllLines(file).Where(Function(l) l.Trim() <> ""))
        totalHead = Number(lines.Dequeue())
        If isPrv Then
            setPressure = Number(lines.Dequeue())
            margin = Number(lines.Dequeue())
            maxInletPressure = Number(lines.Dequeue())
        End If
        Dim temperature As Double = Number(lines.Dequeue())
        ' Kinematic viscosity of water (m2/s), Poiseuille's formula.
        viscosity = 0.000001792 / (1 + 0.0337 * temperature + 0.000221 * temperature * temperature)
        Dim linkCount As Integer = CInt(Number(lines.Dequeue()))
        For skipped As Integer = 1 To 3     ' nodes, pipe segments, emitters
            lines.Dequeue()
        Next
        For row As Integer = 1 To linkCount
            Dim values As String() = lines.Dequeue().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim link As New Link
            For column As Integer = 0 To 23
                link.Data(column) = Number(values(column))
            Next
            links.Add(link)
        Next
    End Sub

    ''' <summary>Sets the velocity head, friction factor and losses of a pipe carrying q L/s.</summary>
    Private Sub PipeFlow(link As Link, q As Double, length As Double, diameterMm As Double, relativeRoughness As Double)
        link.VelocityHead = 0 : link.FrictionFactor = 0 : link.Friction = 0 : link.Local = 0
        If diameterMm <= 0 OrElse q <= 0 Then Return
        Dim diameter As Double = diameterMm / 1000
        Dim velocity As Double = q / 1000 / (Math.PI * diameter * diameter / 4)
        Dim reynolds As Double = velocity * diameter / viscosity
        link.FrictionFactor = If(reynolds < 2000, 64 / reynolds,
                                 0.25 / Math.Pow(Math.Log10(relativeRoughness / 3.7 + 5.74 / Math.Pow(reynolds, 0.9)), 2))
        link.VelocityHead = velocity * velocity / (2 * Gravity)
        link.Friction = link.FrictionFactor * length / diameter * link.VelocityHead
        Dim sumK As Double = link.Data(15) + link.Data(16)
        For column As Integer = 18 To 23      ' Kprv (column 17) marks a Prv; it is not a loss
            sumK += link.Data(column)
        Next
        link.Local = sumK * link.VelocityHead
    End Sub

    ''' <summary>Head lost from the junction to the emitter node, the velocity head there included.</summary>
    Private Function BranchLoss(emitter As Link, q As Double) As Double
        PipeFlow(emitter, q, emitter.Data(10), emitter.Data(11), emitter.Data(12))
        If emitter.Data(11) <= 0 Then
            ' No droptube: the emitter on the lateral loses (1 + Kbr) times the lateral's velocity
            ' head at the junction, where the lateral carries this emitter's discharge too.
            Dim lateral As New Link
            PipeFlow(lateral, downstreamFlow + q, 0, lateralDiameter, 0)
            Return (1 + emitter.Data(15)) * lateral.VelocityHead
        End If
        Return emitter.VelocityHead + emitter.Friction + emitter.Local
    End Function

    ''' <summary>Head differential h at which h + reserve + BranchLoss(K h^b) uses up the available head.</summary>
    Private Function EmitterHead(emitter As Link, available As Double, reserve As Double) As Double
        Dim low As Double = 0, high As Double = available - reserve
        If high <= 0 Then Return 0
        For iteration As Integer = 1 To 100
            Dim h As Double = (low + high) / 2
            If h + reserve + BranchLoss(emitter, emitter.Data(13) * Math.Pow(h, emitter.Data(14))) > available Then high = h Else low = h
        Next
        Return low
    End Function

    ''' <summary>Discharge of the emitter link fed by a junction of the given total head.</summary>
    Private Sub Emit(emitter As Link, junctionHead As Double)
        emitter.HeadUp = junctionHead
        emitter.PrvMode = 0 : emitter.PrvInlet = 0 : emitter.HeadDiff = 0
        Dim available As Double = junctionHead - emitter.Data(7)
        If emitter.IsEmitter AndAlso isPrv AndAlso Math.Abs(emitter.Data(17) - 1) < 0.000001 Then
            Dim setDischarge As Double = emitter.Data(13) * Math.Pow(setPressure, emitter.Data(14))
            emitter.PrvInlet = available - BranchLoss(emitter, setDischarge)
            If emitter.PrvInlet >= setPressure + margin Then
                emitter.PrvMode = 1
                emitter.HeadDiff = setPressure
            Else
                emitter.PrvMode = 2
                emitter.HeadDiff = EmitterHead(emitter, available, margin)
                emitter.PrvInlet = available - BranchLoss(emitter, emitter.Data(13) * Math.Pow(emitter.HeadDiff, emitter.Data(14)))
            End If
        ElseIf emitter.IsEmitter Then
            emitter.HeadDiff = EmitterHead(emitter, available, 0)
        End If
        emitter.Discharge = If(emitter.IsEmitter, emitter.Data(13) * Math.Pow(emitter.HeadDiff, emitter.Data(14)), 0)
        emitter.HeadDn = junctionHead - BranchLoss(emitter, emitter.Discharge) + emitter.VelocityHead
    End Sub

    ''' <summary>
    ''' Marches from the distal junction, of the given total head, to the inlet and returns the
    ''' inlet head. Rows alternate: a lateral pipe segment, then the emitter link at its
    ''' downstream junction.
    ''' </summary>
    Private Function March(distalHead As Double) As Double
        Dim head As Double = distalHead, flow As Double = 0
        For row As Integer = ((links.Count - 1) \ 2) * 2 To 0 Step -2
            If row + 1 < links.Count Then
                lateralDiameter = links(row).Data(8) : downstreamFlow = flow
                Emit(links(row + 1), head)
                flow += links(row + 1).Discharge
            End If
            Dim segment As Link = links(row)
            segment.HeadDn = head
            segment.Discharge = flow
            PipeFlow(segment, flow, segment.Data(3), segment.Data(8), segment.Data(9))
            head += segment.Friction + segment.Local
            segment.HeadUp = head
        Next
        Return head
    End Function

    ''' <summary>Iterates the distal head until the inlet head is met; sets a status 1 to 9 where it fails.</summary>
    Private Function Solve(ByRef status As Integer, ByRef linkIndex As Integer, ByRef nodeIndex As Integer) As Double
        Dim distal As Link = links(((links.Count - 1) \ 2) * 2)
        Dim low As Double = distal.Data(7), high As Double = totalHead
        If March(low) > totalHead Then
            status = 2
            Return 0
        End If
        For iteration As Integer = 1 To 200
            Dim middle As Double = (low + high) / 2
            If March(middle) > totalHead Then high = middle Else low = middle
        Next
        Dim inletHead As Double = March(low)

        For row As Integer = 0 To links.Count - 1
            Dim link As Link = links(row)
            If row Mod 2 = 0 AndAlso link.HeadDn < link.Data(7) Then
                status = 6 : linkIndex = CInt(link.Data(2)) : nodeIndex = CInt(link.Data(1))
            ElseIf row Mod 2 = 1 AndAlso link.PrvInlet > maxInletPressure AndAlso link.PrvMode > 0 Then
                status = 1 : linkIndex = CInt(link.Data(2)) : nodeIndex = CInt(link.Data(0))
            End If
            If status <> 0 Then Return inletHead
        Next
        Dim distalEmitter As Link = links.Last(Function(l) l.IsEmitter)
        If distalEmitter.HeadDiff <= 0 Then
            status = If(distalEmitter.PrvMode = 2, 7, 8)
            linkIndex = CInt(distalEmitter.Data(2)) : nodeIndex = CInt(distalEmitter.Data(1))
        End If
        Return inletHead
    End Function

    Private Function Fixed(value As Double) As String
        Return value.ToString("0.000000", CultureInfo.CurrentCulture)
    End Function

    ''' <summary>Christiansen's uniformity coefficient and the low-quarter distribution uniformity.</summary>
    Private Function Uniformity(values As List(Of Double)) As Double()
        Dim mean As Double = values.Average()
        If mean <= 0 Then Return {0, 0}
        Dim lowQuarter As Double = values.OrderBy(Function(v) v).Take(Math.Max(1, values.Count \ 4)).Average()
        Return {1 - values.Sum(Function(v) Math.Abs(v - mean)) / (values.Count * mean), lowQuarter / mean}
    End Function

    Private Sub WriteResults(projectDir As String, inletHead As Double)
        Dim emitters As List(Of Link) = links.Where(Function(l) l.IsEmitter).ToList()
        Dim discharges As List(Of Double) = emitters.Select(Function(l) l.Discharge).ToList()
        Dim heads As List(Of Double) = emitters.Select(Function(l) l.HeadDiff).ToList()
        Dim dischargeUniformity As Double() = Uniformity(discharges), headUniformity As Double() = Uniformity(heads)

        Dim output As New List(Of String) From {
            "// OUTPUT DATA OF THE LINEAR MOVE OR CENTER PIVOT LATERAL",
            "//********************************************************************************",
            "Minimum emitter discharge (L/s) = " & Fixed(discharges.Min()),
            "Average emitter discharge (L/s) = " & Fixed(discharges.Average()),
            "Maximum emitter discharge (L/s) = " & Fixed(discharges.Max()),
            "Minimum emitter head differential (m) = " & Fixed(heads.Min()),
            "Average emitter head differential (m) = " & Fixed(heads.Average()),
            "Maximum emitter head differential (m) = " & Fixed(heads.Max()),
            "Emitter discharge uniformity coefficient () = " & Fixed(dischargeUniformity(0)),
            "Emitter discharge low quarter distribution uniformity () = " & Fixed(dischargeUniformity(1)),
            "Emitter head differential uniformity coefficient () = " & Fixed(headUniformity(0)),
            "Emitter head differential low quarter distribution uniformity () = " & Fixed(headUniformity(1)),
            "Inlet head estimation error (%) = " & Fixed(100 * (inletHead - totalHead) / totalHead),
            "Inlet head estimation error (m) = " & Fixed(inletHead - totalHead),
            "",
            "//********************************************************************************",
            "Node UpStr, Node DnStr, Link, Dist UpStr (m), Dist DnStr (m), Elv UpStr (m), Elv DnStr (m), Discharge Lat Seg (L/s), Discharge Emitter (L/s), Head Diff Emitter (m),",
            "Pressure UpStr (m), Pressure DnStr (m), Velocity Head (m), FHL (m), LHL (m), Hydr Head UpStr (m), Hydr Head DnStr (m), Total Head UpStr (m), Total Head DnStr (m), Prv Mode",
            "Prv Mode: none, active or passive Prv",
            ""}
        For Each link As Link In links
            Dim pressureUp As Double = link.HeadUp - link.Data(6) - link.VelocityHead
            Dim pressureDn As Double = link.HeadDn - link.Data(7) - link.VelocityHead
            Dim emitterDischarge As Double = If(links.IndexOf(link) Mod 2 = 1, link.Discharge, 0)
            output.Add(String.Join(" ", {link.Data(0).ToString(), link.Data(1).ToString(), link.Data(2).ToString(), Fixed(link.Data(4)), Fixed(link.Data(5)),
                                         Fixed(link.Data(6)), Fixed(link.Data(7)), Fixed(link.Discharge), Fixed(emitterDischarge), Fixed(link.HeadDiff),
                                         Fixed(pressureUp), Fixed(pressureDn), Fixed(link.VelocityHead), Fixed(link.Friction), Fixed(link.Local),
                                         Fixed(link.Data(6) + pressureUp), Fixed(link.Data(7) + pressureDn), Fixed(link.HeadUp), Fixed(link.HeadDn), link.PrvMode.ToString()}))
        Next
        output.Add("Lateral inlet discharge (L/s) = " & Fixed(links(0).Discharge))
        output.Add("Computed total head at the lateral inlet (m) = " & Fixed(inletHead))
        output.Add("Number of active Prvs = " & emitters.Where(Function(l) l.PrvMode = 1).Count().ToString())
        output.Add("Number of passive Prvs = " & emitters.Where(Function(l) l.PrvMode = 2).Count().ToString())
        File.WriteAllLines(Path.Combine(projectDir, "OutputData_LinLat.Out"), output)

        Dim segments As List(Of Link) = links.Where(Function(l, row) row Mod 2 = 0).ToList()
        Dim profile As New List(Of String) From {"// LATERAL PROFILE", "// Distance (m), lateral centerline elevation (m), hydraulic grade line (m),", "// energy grade line (m), lateral pressure (m)", "//", "//"}
        Dim inlet As Link = segments(0)
        profile.Add(String.Join(" ", {Fixed(inlet.Data(4)), Fixed(inlet.Data(6)), Fixed(inlet.HeadUp - inlet.VelocityHead), Fixed(inlet.HeadUp), Fixed(inlet.HeadUp - inlet.VelocityHead - inlet.Data(6))}))
        For Each segment As Link In segments
            profile.Add(String.Join(" ", {Fixed(segment.Data(5)), Fixed(segment.Data(7)), Fixed(segment.HeadDn - segment.VelocityHead), Fixed(segment.HeadDn), Fixed(segment.HeadDn - segment.VelocityHead - segment.Data(7))}))
        Next
        File.WriteAllLines(Path.Combine(projectDir, "Chart_ElvHglEgl.Dat"), profile)

        Dim emitterLines As New List(Of String) From {"// EMITTERS", "// Distance (m), emitter head differential (m),", "// Prv inlet and set pressures (m) in the Prv option,", "// emitter discharge (GPM)", "//"}
        For Each emitter As Link In emitters
            Dim values As New List(Of String) From {Fixed(emitter.Data(5)), Fixed(emitter.HeadDiff)}
            If isPrv Then values.AddRange({Fixed(emitter.PrvInlet), Fixed(setPressure)})
            values.Add(Fixed(emitter.Discharge * GallonsPerMinutePerLitrePerSecond))
            emitterLines.Add(String.Join(" ", values))
        Next
        File.WriteAllLines(Path.Combine(projectDir, "Chart_EmitterPrvInletSetPres.Dat"), emitterLines)

        Dim lossLines As New List(Of String) From {"// LATERAL PIPE SEGMENTS", "// Distance (m), lateral discharge (GPM), friction head loss of the segment (cm),", "// friction head loss cumulative (cm), friction factor, local head loss of the segment (cm),", "// local head loss cumulative (cm), velocity head (cm)", "//", "//"}
        Dim frictionSum, localSum As Double
        For Each segment As Link In segments
            frictionSum += segment.Friction : localSum += segment.Local
            lossLines.Add(String.Join(" ", {Fixed(segment.Data(4)), Fixed(segment.Discharge * GallonsPerMinutePerLitrePerSecond), Fixed(100 * segment.Friction), Fixed(100 * frictionSum),
                                            Fixed(segment.FrictionFactor), Fixed(100 * segment.Local), Fixed(100 * localSum), Fixed(100 * segment.VelocityHead)}))
        Next
        File.WriteAllLines(Path.Combine(projectDir, "Chart_FhlLhlVelH.Dat"), lossLines)
    End Sub

End Module
