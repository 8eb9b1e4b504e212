Option Strict On
Option Explicit On
Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EPLAN_DATAImport.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property A1100() As String
            Get
                Return ResourceManager.GetString("A1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ATEX_Cable() As String
            Get
                Return ResourceManager.GetString("ATEX_Cable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ATEX_Cable_W() As String
            Get
                Return ResourceManager.GetString("ATEX_Cable_W", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property B1100() As String
            Get
                Return ResourceManager.GetString("B1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1100_GP_XC_0S() As String
            Get
                Return ResourceManager.GetString("C1100_GP_XC_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1100_GP_XC_1S() As String
            Get
                Return ResourceManager.GetString("C1100_GP_XC_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1150_XX_XC_0S() As String
            Get
                Return ResourceManager.GetString("C1150_XX_XC_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1150_XX_XC_1S() As String
            Get
                Return ResourceManager.GetString("C1150_XX_XC_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1250_XX_XC_0S() As String
            Get
                Return ResourceManager.GetString("C1250_XX_XC_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1250_XX_XC_1S() As String
            Get
                Return ResourceManager.GetString("C1250_XX_XC_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1251_MI() As String
            Get
                Return ResourceManager.GetString("C1251_MI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1400_GP_0S() As String
            Get
                Return ResourceManager.GetString("C1400_GP_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C1400_GP_1S() As String
            Get
                Return ResourceManager.GetString("C1400_GP_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C14X0_XX_VS_0S() As String
            Get
                Return ResourceManager.GetString("C14X0_XX_VS_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property C14X0_XX_VS_1S() As String
            Get
                Return ResourceManager.GetString("C14X0_XX_VS_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cable_OE_X() As String
            Get
                Return ResourceManager.GetString("Cable_OE_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CablesBlank() As String
            Get
                Return ResourceManager.GetString("CablesBlank", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Capacitor10000_100V() As String
            Get
                Return ResourceManager.GetString("Capacitor10000_100V", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property D1150() As String
            Get
                Return ResourceManager.GetString("D1150", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_C1400_X30() As String
            Get
                Return ResourceManager.GetString("DC01_C1400_X30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_C1X00_X1() As String
            Get
                Return ResourceManager.GetString("DC01_C1X00_X1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_C1X00_X2() As String
            Get
                Return ResourceManager.GetString("DC01_C1X00_X2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_E1400_X1() As String
            Get
                Return ResourceManager.GetString("DC01_E1400_X1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_E1400_X30() As String
            Get
                Return ResourceManager.GetString("DC01_E1400_X30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_E1400_X31X32() As String
            Get
                Return ResourceManager.GetString("DC01_E1400_X31X32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_E1400_X32() As String
            Get
                Return ResourceManager.GetString("DC01_E1400_X32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_E1400_X4() As String
            Get
                Return ResourceManager.GetString("DC01_E1400_X4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_Safety_X33() As String
            Get
                Return ResourceManager.GetString("DC01_Safety_X33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_Safety_X49() As String
            Get
                Return ResourceManager.GetString("DC01_Safety_X49", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_Signal_X4() As String
            Get
                Return ResourceManager.GetString("DC01_Signal_X4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_X40_X41_4() As String
            Get
                Return ResourceManager.GetString("DC01_X40_X41_4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_X44_4() As String
            Get
                Return ResourceManager.GetString("DC01_X44_4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC01_X50() As String
            Get
                Return ResourceManager.GetString("DC01_X50", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DM01() As String
            Get
                Return ResourceManager.GetString("DM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DM01_XX_FSXX() As String
            Get
                Return ResourceManager.GetString("DM01_XX_FSXX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DM0X_Encoder() As String
            Get
                Return ResourceManager.GetString("DM0X_Encoder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1100() As String
            Get
                Return ResourceManager.GetString("E1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1100_DP() As String
            Get
                Return ResourceManager.GetString("E1100_DP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1100_GP() As String
            Get
                Return ResourceManager.GetString("E1100_GP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1200_DP() As String
            Get
                Return ResourceManager.GetString("E1200_DP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1200_GP() As String
            Get
                Return ResourceManager.GetString("E1200_GP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1250() As String
            Get
                Return ResourceManager.GetString("E1250", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1400_DP_QN_0S() As String
            Get
                Return ResourceManager.GetString("E1400_DP_QN_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1400_DP_QN_1S() As String
            Get
                Return ResourceManager.GetString("E1400_DP_QN_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1400_GP_QN_0S() As String
            Get
                Return ResourceManager.GetString("E1400_GP_QN_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1400_GP_QN_1S() As String
            Get
                Return ResourceManager.GetString("E1400_GP_QN_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1450_XX_QN_0S() As String
            Get
                Return ResourceManager.GetString("E1450_XX_QN_0S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property E1450_XX_QN_1S() As String
            Get
                Return ResourceManager.GetString("E1450_XX_QN_1S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EC02() As String
            Get
                Return ResourceManager.GetString("EC02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EC1_ABSENC_12_S() As String
            Get
                Return ResourceManager.GetString("EC1_ABSENC_12_S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EM01() As String
            Get
                Return ResourceManager.GetString("EM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EM01_2Carriers() As String
            Get
                Return ResourceManager.GetString("EM01_2Carriers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENC_BiSS() As String
            Get
                Return ResourceManager.GetString("ENC_BiSS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EncoderCableF1100() As String
            Get
                Return ResourceManager.GetString("EncoderCableF1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EplanRAW_Database() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EplanRAW_Database", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property F1050() As String
            Get
                Return ResourceManager.GetString("F1050", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1050_X1() As String
            Get
                Return ResourceManager.GetString("F1050_X1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1050_X1_X4_Set() As String
            Get
                Return ResourceManager.GetString("F1050_X1_X4_Set", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1050_X4() As String
            Get
                Return ResourceManager.GetString("F1050_X4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1100() As String
            Get
                Return ResourceManager.GetString("F1100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1150_X1() As String
            Get
                Return ResourceManager.GetString("F1150_X1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1150_X1_X4_Set() As String
            Get
                Return ResourceManager.GetString("F1150_X1_X4_Set", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property F1150_X4() As String
            Get
                Return ResourceManager.GetString("F1150_X4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAN() As String
            Get
                Return ResourceManager.GetString("FAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fan_M12() As String
            Get
                Return ResourceManager.GetString("Fan_M12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FM01() As String
            Get
                Return ResourceManager.GetString("FM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FM01_2Carriers() As String
            Get
                Return ResourceManager.GetString("FM01_2Carriers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FM01_Sensor() As String
            Get
                Return ResourceManager.GetString("FM01_Sensor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FolderBrowserDialogDescription_Articles() As String
            Get
                Return ResourceManager.GetString("FolderBrowserDialogDescription_Articles", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FolderBrowserDialogDescription_Macros() As String
            Get
                Return ResourceManager.GetString("FolderBrowserDialogDescription_Macros", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GM_Double() As String
            Get
                Return ResourceManager.GetString("GM_Double", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GM_Single() As String
            Get
                Return ResourceManager.GetString("GM_Single", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GM01() As String
            Get
                Return ResourceManager.GetString("GM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Help_de() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_de", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Help_en() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_en", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property KPS07_04_02_OE_X() As String
            Get
                Return ResourceManager.GetString("KPS07_04_02_OE_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KPS15_04_04_OE_X_() As String
            Get
                Return ResourceManager.GetString("KPS15_04_04_OE_X_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KPS15_04_B_x() As String
            Get
                Return ResourceManager.GetString("KPS15_04_B_x", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KPS15_04_L_x() As String
            Get
                Return ResourceManager.GetString("KPS15_04_L_x", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KPS15_04_OE_X_() As String
            Get
                Return ResourceManager.GetString("KPS15_04_OE_X_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS01_12_ABS_ENC_10() As String
            Get
                Return ResourceManager.GetString("KSS01_12_ABS_ENC_10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS02_08_M12A8() As String
            Get
                Return ResourceManager.GetString("KSS02_08_M12A8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS05_02_06_OE_X() As String
            Get
                Return ResourceManager.GetString("KSS05_02_06_OE_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS05_02_08_OE_X() As String
            Get
                Return ResourceManager.GetString("KSS05_02_08_OE_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS05_0208_D15s_x() As String
            Get
                Return ResourceManager.GetString("KSS05_0208_D15s_x", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KSS14_06() As String
            Get
                Return ResourceManager.GetString("KSS14_06", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KXX_A_Fe_XX() As String
            Get
                Return ResourceManager.GetString("KXX_A_Fe_XX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kxx_D_X() As String
            Get
                Return ResourceManager.GetString("Kxx_D_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KXX_W_xx() As String
            Get
                Return ResourceManager.GetString("KXX_W_xx", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KXX_X_X() As String
            Get
                Return ResourceManager.GetString("KXX_X_X", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KXX_Y_Fe_OE() As String
            Get
                Return ResourceManager.GetString("KXX_Y_Fe_OE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KXX_Y_xx() As String
            Get
                Return ResourceManager.GetString("KXX_Y_xx", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MacroData() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MacroData", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property MC10_EMV_14_D() As String
            Get
                Return ResourceManager.GetString("MC10_EMV_14_D", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Message_PasswordDialog() As String
            Get
                Return ResourceManager.GetString("Message_PasswordDialog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MS01_1_D() As String
            Get
                Return ResourceManager.GetString("MS01_1_D", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MS01_1_D_SSI() As String
            Get
                Return ResourceManager.GetString("MS01_1_D_SSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsBox_CreateAll_Title() As String
            Get
                Return ResourceManager.GetString("MsBox_CreateAll_Title", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_ClearSelection() As String
            Get
                Return ResourceManager.GetString("MsgBox_ClearSelection", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_ClearSelectionTitle() As String
            Get
                Return ResourceManager.GetString("MsgBox_ClearSelectionTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_CreateAll_Text() As String
            Get
                Return ResourceManager.GetString("MsgBox_CreateAll_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_Error_Text_MissingPath() As String
            Get
                Return ResourceManager.GetString("MsgBox_Error_Text_MissingPath", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_Error_Title() As String
            Get
                Return ResourceManager.GetString("MsgBox_Error_Title", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_Text_CreationDone() As String
            Get
                Return ResourceManager.GetString("MsgBox_Text_CreationDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgBox_Title_CreationDone() As String
            Get
                Return ResourceManager.GetString("MsgBox_Title_CreationDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NF01_FN258_16_07() As String
            Get
                Return ResourceManager.GetString("NF01_FN258_16_07", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NF01_FSxxxxx_x_x() As String
            Get
                Return ResourceManager.GetString("NF01_FSxxxxx_x_x", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property P10() As String
            Get
                Return ResourceManager.GetString("P10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PickPlace() As String
            Get
                Return ResourceManager.GetString("PickPlace", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PR01() As String
            Get
                Return ResourceManager.GetString("PR01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PR02() As String
            Get
                Return ResourceManager.GetString("PR02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PR021() As String
            Get
                Return ResourceManager.GetString("PR021", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PS01() As String
            Get
                Return ResourceManager.GetString("PS01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PSD03() As String
            Get
                Return ResourceManager.GetString("PSD03", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PSD03_37Sx120F_HP() As String
            Get
                Return ResourceManager.GetString("PSD03_37Sx120F_HP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RawCable() As String
            Get
                Return ResourceManager.GetString("RawCable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RR01_68_100_E1400() As String
            Get
                Return ResourceManager.GetString("RR01_68_100_E1400", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RR01_xx() As String
            Get
                Return ResourceManager.GetString("RR01_xx", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S01_72_1000() As String
            Get
                Return ResourceManager.GetString("S01_72_1000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S01_XX_500() As String
            Get
                Return ResourceManager.GetString("S01_XX_500", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S02_72_1000() As String
            Get
                Return ResourceManager.GetString("S02_72_1000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S02_72_600() As String
            Get
                Return ResourceManager.GetString("S02_72_600", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SensorCableD15_ABS_ENC() As String
            Get
                Return ResourceManager.GetString("SensorCableD15_ABS_ENC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SensorPin() As String
            Get
                Return ResourceManager.GetString("SensorPin", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SM01() As String
            Get
                Return ResourceManager.GetString("SM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StatusStrip_CreateAll() As String
            Get
                Return ResourceManager.GetString("StatusStrip_CreateAll", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StatusStrip_CreateArticle() As String
            Get
                Return ResourceManager.GetString("StatusStrip_CreateArticle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StatusStrip_CreateMacro() As String
            Get
                Return ResourceManager.GetString("StatusStrip_CreateMacro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T01_72() As String
            Get
                Return ResourceManager.GetString("T01_72", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T01_72_420_1Ph() As String
            Get
                Return ResourceManager.GetString("T01_72_420_1Ph", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Title_PasswordDialog() As String
            Get
                Return ResourceManager.GetString("Title_PasswordDialog", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TM01() As String
            Get
                Return ResourceManager.GetString("TM01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TM01E_DI() As String
            Get
                Return ResourceManager.GetString("TM01E_DI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TM01E_DI16DO16_Complete() As String
            Get
                Return ResourceManager.GetString("TM01E_DI16DO16_Complete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TM01E_PLUG() As String
            Get
                Return ResourceManager.GetString("TM01E_PLUG", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
