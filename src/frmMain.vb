' Holds the main form's private state as fields only: folder paths, text box value strings, view
' and operation flags, numeric inputs and results, and chart and grid index counters. Because
' frmMain is a partial class, each field is visible to every other part of the class.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataVisualization.Charting
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Variables in this section are declared as private and
    'can only be seen in this form module.

    Private strProjectsLevelPath As String
    Private strSystemConfigLevelPath As String
    Private strCurrentProjectPath As String
    ''' <summary>
    ''' Each strCurrentTxtBoxVal_ field is a String, so it is Nothing rather than an empty string
    ''' until it is assigned. Code that compares or parses it before then must allow for Nothing.
    ''' </summary>
    Private strCurrentTxtBoxVal_H As String
    Private strCurrentTxtBoxVal_hs As String
    Private strCurrentTxtBoxVal_hm As String
    Private strCurrentTxtBoxVal_W As String
    Private strCurrentTxtBoxVal_Ll As String
    Private strCurrentTxtBoxVal_Ld As String
    Private strCurrentTxtBoxVal_Sl As String
    Private strCurrentTxtBoxVal_Sa As String
    Private strCurrentTxtBoxVal_St As String
    Private strCurrentTxtBoxVal_Dl As String
    Private strCurrentTxtBoxVal_Ec As String
    Private strCurrentTxtBoxVal_Ns As String
    Private strCurrentTxtBoxVal_L As String
    Private strCurrentTxtBoxVal_N As String
    Private strCurrentTxtBoxVal_P As String
    Private strCurrentTxtBoxVal_E As String

    ''' <summary>
    ''' All these Boolean flags start as False when the form is constructed, so any state they track
    ''' reads as off until code sets it.
    ''' </summary>
    Private blnTabControl1Open As Boolean
    Private blnTabControl2Open As Boolean
    Private blnTabControl3Open As Boolean
    Private blnDrpPrvEmitter As Boolean
    Private blnEmitterOnLat As Boolean
    Private blnDrpEmitter As Boolean
    Private blnIsInpDatErrStatReport As Boolean
    Private blnIsSimulation As Boolean
    Private blnIsJustDel As Boolean
    Private blnIsJustCopy As Boolean
    Private blnIsJustRename As Boolean
    Private blnViewManual As Boolean
    Private blnViewChapters As Boolean
    Private blnViewLiterature As Boolean

    Private strSystemConfigFolderName As String
    Private strCurrentProjectName As String
    ''' <summary>
    ''' Held as a String and separate from the Integer intNumberOfSpans further down, so a change to
    ''' one does not change the other.
    ''' </summary>
    Private strNumberOfSpansOnLateral As String

    'Input non-grid data.
    Private dblTotalHeadLateralInlet As Double
    ''' <summary>
    ''' Double fields start at 0.0 until assigned.
    ''' </summary>
    Private dblSetPressureHeadPRV As Double
    Private dblMinPreHeadMarginPRV As Double
    Private dblMaxPressureHeadPRV As Double
    Private dblWatTemperature As Double

    ''' <summary>
    ''' These Integer counts start at 0 until assigned.
    ''' </summary>
    Private intNumberOfLinks As Integer
    Private intNumberOfNodes As Integer
    Private intNumberOfLatPipeSegments As Integer
    Private intNumberOfEmittersOnLat As Integer
    Private intNumberActivePrvs As Integer
    Private intNumberPassivePrvs As Integer

    'Output non-grid data.
    Private dblInletHeadEstErrPerct As Double
    Private dblInletHeadEstErrMeter As Double
    Private dblMinEmitterDischarge As Double
    Private dblAvEmitterDischarge As Double
    Private dblMaxEmitterDischarge As Double
    Private dblMinEmitterHeadDiff As Double
    Private dblAvEmitterHeadDiff As Double
    Private dblMaxEmitterHeadDiff As Double
    Private dblEmitrDischargeUnifCoeff As Double
    Private dblEmitrDischargeLwQuartDistUnif As Double
    Private dblEmitrHeadDiffUnifCoeff As Double
    Private dblEmitrHeadDiffLwQuartDistUnif As Double

    Private dblLateralLength As Double
    Private dblLateralDiameter As Double
    Private dblSpanLength As Double
    Private dblSpanAlt As Double
    Private dblSuppTowrHeight As Double
    Private dblAvDrptubLength As Double
    Private dblEmitrAbgrClearance As Double
    Private intNumberOfSpans As Integer

    Private intNonTabDataIndex As Integer
    Private intTabDataRowIndex As Integer

    Private intProjectIndex As Integer
    Private intChapterIndex As Integer
    Private intLiteratureIndex As Integer

    ''' <summary>
    ''' Nothing until assigned, so any member access through it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private InpDatReadEval As InputData

    'Chart data variables.

    Private chrCurrChartName As Chart

    ''' <summary>
    ''' These row indices share their suffixes with the intMaxNumOfPoints_ fields below.
    ''' </summary>
    Private intArrRowIndex_Ehe As Integer
    Private intArrRowIndex_Spc As Integer
    Private intArrRowIndex_Flv As Integer

    Private intArrColumnIndex As Integer

    Private intMinChartIndex As Integer
    Private intMaxNumOfPoints_Ehe As Integer
    Private intMaxNumOfPoints_Spc As Integer
    Private intMaxNumOfPoints_Flv As Integer

    Private intNumberOfDecPt As Integer
    Private intDecPtLoc As Integer

    ''' <summary>
    ''' Dgv-suffixed counterparts of intNumberOfDecPt and intDecPtLoc, so the grid's values are
    ''' stored apart from the other pair.
    ''' </summary>
    Private intNumberOfDecPtDgv As Integer
    Private intDecPtLocDgv As Integer
    ''' <summary>
    ''' The _Prev pair sits beside dgvColIndex and dgvRowIndex, so a prior and a current grid cell
    ''' position can be held at once. All four start at 0, which is itself a valid first row or
    ''' column index, so 0 cannot mark "no cell".
    ''' </summary>
    Private dgvColIndex_Prev As Integer
    Private dgvRowIndex_Prev As Integer
    Private dgvColIndex As Integer
    Private dgvRowIndex As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
