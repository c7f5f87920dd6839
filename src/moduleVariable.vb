''' <summary>
''' Holds program-wide state as public module fields: the spectrometer driver objects, scan
''' settings, spectrum buffers, calibration, diagnostic and report records, protein-curve regression
''' tables, and UI flags. Because this is a Module, every member is shared and can be used without
''' qualification. The GPIO routines and the rest of the program therefore read and write the same
''' values, and nothing here serialises that access. The structures define record layouts for
''' detectors, dyes, company details, system configuration, diagnostic reports and protein curves.
''' </summary>
Module moduleVariable
    Public gimg_bgImage_Blank As System.Drawing.Image
    Public gimg_bgImage_Chart As System.Drawing.Image
    Public gimg_bgImage As Image

    Public g_Horizontal_PointF_Begin As PointF
    Public g_Horizontal_PointF_End As PointF
    Public g_Label_Point As Point

    Public gstr_modelNumber As String
    Public gstr_modelName As String
    ''' <summary>
    ''' Per-detector record, keyed by serialNumber. It holds one adjustment value per path length
    ''' (0.2 mm and 10 mm) and an integration time for each of 360 and 850.
    ''' </summary>
    Public Structure CalibrationInfo
        Dim serialNumber As String
        Dim valueAdjustment02mm As Single
        Dim valueAdjustment10mm As Single
        Dim lightIntegrationTime360 As Integer
        Dim lightIntegrationTime850 As Integer
    End Structure

    ''' <summary>
    ''' Operating-mode codes stored in gint_operatingMode. Customer mode, 1, is the default.
    ''' </summary>
    Public Const ENGINEER_MODE = 0
    Public Const CUSTOMER_MODE = 1
    Public Const SERVICE_MODE = 2
    Public Const gn_passwordEngineer As String = "<engineer-password>"
    Public Const gn_passwordService As String = "<service-password>"

    ''' <summary>
    ''' gpioBitSet holds the snapshot that Pin_0_Input reads with getValueBits. gpioController is
    ''' reassigned by the GPIO routines from wrapper.getFeatureControllerGPIO(0).
    ''' </summary>
    Public gpioBitSet As OmniDriver.CCoBitSet
    Public gpioController As OmniDriver.CCoGPIO

    ''' <summary>
    ''' One driver wrapper is created when the module initialises, and every GPIO call goes through
    ''' it.
    ''' </summary>
    Public wrapper As New OmniDriver.CCoWrapper

    Public pixels As Double()
    Public wavelengths As Double()

    Public gbln_isNavigationAvailable As Boolean = False
    Public gbln_isLeftButtonDown As Boolean = False     'Use for Mouse Over, Down, and Up

    Public gbln_isInNavigationMode As Boolean = False   'Use to toggle between Navigation and Zooming
    Public gstr_DrawString As String = String.Empty 'Use to show the coordinate on the graph

    'Operating mode
    Public gbln_isMotorControl As Boolean = True
    ''' <summary>
    ''' Selects the GPIO protocol. True uses the pin-feedback SMA moves; False uses the pulse-count
    ''' moves.
    ''' </summary>
    Public gbln_isMotor_HighSpeed As Boolean = False
    Public gbln_isAutoDetectMode As Boolean = False
    ''' <summary>
    ''' Read from the assembly's product version once, when the module initialises.
    ''' </summary>
    Public gstr_softwareVersion As String = Application.ProductVersion
    Public gint_operatingMode As Integer = Q5000.CUSTOMER_MODE 'default is customer mode
    Public gbln_isEngineerMode As Boolean = False

    ''' <summary>
    ''' Step codes 1 to 5, distinct integers for the blank, measure, two path checks and pre-measure
    ''' steps.
    ''' </summary>
    Public Const Do_Blank As Integer = 1
    Public Const Do_Measure As Integer = 2
    Public Const Check_02mm As Integer = 3
    Public Const Check_10mm As Integer = 4
    Public Const Do_preMeasure As Integer = 5

    'spectrometer settings
    Public g_numberOfPixels As Integer = 2048
    ''' <summary>
    ''' Defaults to the same 2048 as g_numberOfPixels.
    ''' </summary>
    Public gDataSize As Integer = 2048
    ''' <summary>
    ''' Four-term coefficient set. CurveInfo carries a matching intercept plus three coefficients
    ''' for each curve.
    ''' </summary>
    Public gIntercept As Double = 177.079986572267
    Public gCoefficient_1 As Double = 2.20384657382966E-01
    Public gCoefficient_2 As Double = -5.31421983396285E-06
    Public gCoefficient_3 As Double = -3.64258012641727E-10

    Public gint_boxcarWidth As Integer = 1
    ''' <summary>
    ''' Common and measure scans average 60 acquisitions. Pre-measure averages 30, half as many.
    ''' </summary>
    Public gint_scansToAverage_Common As Integer = 60
    Public gint_scansToAverage_Measure As Integer = 60
    Public gint_scansToAverage_preMeasure As Integer = 30
    Public gint_scanType As Integer = 0 'absorbance scan type

    'data
    Public gdbl_tempDataBlank_02mm As Double()
    Public gdbl_tempDataBlank_10mm As Double()
    Public gdbl_tempDataMeasure_02mm As Double()
    Public gdbl_tempDataMeasure_10mm As Double()
    Public gdbl_tempDataAbsorbance_02mm As Double()
    Public gdbl_tempDataAbsorbance_10mm As Double()
    Public gdbl_tempDataNoise_02mm As Double()
    Public gdbl_tempDataNoise_10mm As Double()

    Public gdbl_baseAbsorbance As Double

    'flags        
    Public gbln_isScanFinished As Boolean = True

    'file name
    Public g_detectorConnected As CalibrationInfo
    Public CCE_No As String
    Public g_MyWindow As New GraphicWindow
    ''' <summary>
    ''' Upper bound 100 gives 101 detector slots. gint_indexSystemInfo starts at -1, which is not a
    ''' valid index into the array.
    ''' </summary>
    Public g_detectorInfo(100) As CalibrationInfo
    Public gint_indexSystemInfo As Integer = -1

    Public gdbl_myCurveArray As Double()

    Public gbln_missingCorrection As Boolean = False
    Public gbln_wrongConfigData As Boolean = False
    Public gbln_updateCCE As Boolean = False
    Public gbln_graphicArchived As Boolean = True
    Public gbln_measuredDataArchived As Boolean = True

    Public gbln_viewHistory As Boolean = False

    Public g_listFileName As New List(Of String)

    ''' <summary>
    ''' The application settings DataFolder and SourceFolder, C:\Spdat\Data and C:\Spdat\Source by default.
    ''' </summary>
    Public gstr_archiveFolder_Data As String = My.Settings.DataFolder
    Public gstr_archiveFolder_Source As String = My.Settings.SourceFolder
    Public gstr_fileNameScreenCapture As String = "img"
    Public gstr_fileNameReport As String = "report"

    Public Structure FluorescentDye
        Dim asterisk As String
        Dim name As String
        Dim wave As Integer
        Dim extinction As Int64
        Dim correction260 As Single
        Dim correction280 As Single
    End Structure

    Public Structure GraphicWindow
        Dim Width As Single
        Dim Height As Single

        Dim MinWave As Integer
        Dim MaxWave As Integer
    End Structure

    'Result
    Public gsng_maxError As Single = 0.05
    ''' <summary>
    ''' Absorbance bounds run from a lower value of 1.0 to an upper value of 10.0.
    ''' </summary>
    Public gsng_UpperAbsorbance As Single = 10.0
    Public gsng_LowerAbsorbance As Single = 1.0

    Public gint_regressionPoint_10mm As Integer = 0
    Public gint_regressionPoint_02mm As Integer = 0

    ''' <summary>
    ''' Upper bound 100 gives 101 dye slots.
    ''' </summary>
    Public g_strDye(100) As FluorescentDye

    ''' <summary>
    ''' A two-dimensional Object array whose size is unset until it is ReDim'd.
    ''' </summary>
    Public gstr_dataForExport(,) As Object 'data for export to excel file

    Public gbln_noExcel As Boolean

    ''' <summary>
    ''' Intensity windows: 10000 to 50000 and 3000 to 50000. Each minimum is below its maximum.
    ''' </summary>
    Public Const gn_minimumIntensity260Low As Single = 10000.0
    Public Const gn_maximumIntensity260Low As Single = 50000.0
    Public Const gn_minimumIntensity550Full As Single = 3000.0
    Public Const gn_maximumIntensity550Full As Single = 50000.0

    Public gbln_DyeChanged As Boolean

    Public Structure CompanyInfo
        Dim Name As String
        Dim Address As String
        Dim Email As String
        Dim WebSite As String
        Dim Phone As String
        Dim Fax As String
        Dim OperatorName As String
    End Structure

    Public g_MyCompany As CompanyInfo

    Public Structure SystemConfig
        Dim Company As CompanyInfo
        Dim SpecValue As SystemSpec
        Dim LogFileName As String
        Dim CalibrationPrefix As String
        Dim DiagnosticPrefix As String
        Dim Location As String
    End Structure

    Public g_MySystemInfo As SystemConfig

    Public Structure PASSWORD
        Dim CCEPassword As String
    End Structure

    Public g_password As PASSWORD

    Public Structure SystemSpec
        Dim AbsAccurancy10mm As Single
        Dim AbsAccurancy02mm As Single
        Dim AcceptableStdDev10mm As Single
        Dim AcceptableStdDev02mm As Single
        Dim Target10mm As Single
        Dim Target02mm As Single
    End Structure

    ''' <summary>
    ''' The diagnostic type defaults to gn_Diagnostic. gn_Calibration is the only other named value.
    ''' </summary>
    Public Const gn_Calibration As String = "Calibration"
    Public Const gn_Diagnostic As String = "Diagnostic"

    Public gstr_diagnosticType As String = gn_Diagnostic
    Public Const gn_maxVariation As Single = 0.04

    ''' <summary>
    ''' Both factors start at 1.0.
    ''' </summary>
    Public gsng_calculatedCCE_10mm As Single = 1.0
    Public gsng_calculatedCCE_02mm As Single = 1.0
    Public gsng_newTarget10mm As Single
    Public gsng_newTarget02mm As Single
    Public gsng_newTarget005mm As Single

    Public gbln_diagnosticOptionChanged As Boolean = False

    Public gbln_ReportCanceled As Boolean = False
    ''' <summary>
    ''' Upper bound 10 gives 11 report values per path length.
    ''' </summary>
    Public gdbl_Report10mm(10) As Double
    Public gdbl_Report02mm(10) As Double
    Public gint_waitingTime As Integer = 0
    Public gbln_startCounter As Boolean = False

    Public Structure DiagnosticInfo
        Dim productModel As String
        Dim productSerialNumber As String
        Dim detectorSerialNumber As String
        Dim lightSerialNumber As String
        Dim softwareVersion As String
        Dim operatorName As String
        Dim testingDate As String
        Dim Replicates As Integer
        Dim targetAbsorbance02mm As Single
        Dim averageAbsorbance02mm As Single
        Dim acceptableStdDeviation02mm As Single
        Dim measurementStdDeviation02mm As Single
        Dim targetAbsorbance10mm As Single
        Dim averageAbsorbance10mm As Single
        Dim acceptableStdDeviation10mm As Single
        Dim measurementStdDeviation10mm As Single
        Dim CCE As String

    End Structure

    Public g_myReportData As DiagnosticInfo

    'Protein Curve
    Public Const BCA As Integer = 1
    Public Const BRADFORD As Integer = 2
    Public Const LOWRY As Integer = 3
    Public Structure CurveInfo
        Dim serialNumber As String
        Dim acquisitionDate As Date
        Dim acquisitionModule As String
        Dim acquisitionMod As String
        Dim baseLine As Integer
        Dim sampleName As String
        Dim sampleID As String
        Dim sampleType As String
        Dim sampleTypeValue As Single
        Dim intercept As Double
        Dim coeffcient_1 As Double
        Dim coeffcient_2 As Double
        Dim coeffcient_3 As Double
        Dim wavelengthBegin As Integer
        Dim wavelengthEnd As Integer
        Dim dataSize As Integer
        Dim data_1 As Double()
        Dim data_2 As Double()

    End Structure

    Public gint_ProteinType As Integer = BCA
    Public gbln_isStandard As Boolean = True

    Public gint_regressionPoints As Integer = 0
    ''' <summary>
    ''' Eight concentration slots (0 to 7), each with six optical-density slots (0 to 5).
    ''' gint_regression_availableOD has the same 8 by 6 shape, so every OD slot has a matching
    ''' integer entry.
    ''' </summary>
    Public gdbl_regression_Concentration(7) As Double
    Public gdbl_regression_OpticalDensity(7, 5) As Double
    Public gint_regression_availableOD(7, 5) As Integer

    Public gdbl_regressionSlope As Double = 0.0
    Public gdbl_regressionIntercept As Double = 0.0
    Public gdbl_regressionCoefficient As Double = 0.0
    Public gsng_maximumAbsorbance As Single = 2.0
    Public g_curveInfo As CurveInfo

    ''' <summary>
    ''' Curves are stored by integer key. Adding a key that is already present throws an exception.
    ''' </summary>
    Public g_curveDictionary As New Dictionary(Of Integer, CurveInfo)

    'system info
    Public Structure SystemConfiguration
        Dim controlVersion As Integer
        Dim modelName As String
        Dim modelNumber As String
        Dim serialNumber As String
        Dim pcbVersion As Integer
        Dim firmwareVersion As String
        Dim dateManufactured As DateTime
        Dim dateCalibrated As DateTime
        Dim integrationTime360 As Integer
        Dim integrationTime850 As Integer
        Dim CCE_1 As Single
        Dim CCE_2 As Single
        Dim CCE_5 As Single
        Dim targetAbsorbance As Single
        Dim continuousStrobeDelay As Integer
        Dim waveBeingShifted As Single
    End Structure

    Public g_systemConfiguration As SystemConfiguration

    Public gdbl_memoryUSB As Double()


    Public g_isFormLoading As Boolean = True 'When the program starts, the first form (Q5000MAIN) is loading.
    Public g_isBlankData As Boolean = True

    ''' <summary>
    ''' Two operating modes: PRODUCTION is 0 and FACTORY is 1.
    ''' </summary>
    Public Enum OperatingMode
        PRODUCTION = 0
        FACTORY = 1
    End Enum

    ''' <summary>
    ''' GPIO_MoveTo's path codes.
    ''' </summary>
    Public Enum position
        ''' <summary>
        ''' Value 2 is the path code that GPIO_MoveTo maps to the 0.2 mm move.
        ''' </summary>
        _x02mm = 2
    End Enum

End Module
