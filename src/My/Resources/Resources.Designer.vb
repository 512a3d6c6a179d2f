Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BizCardPro.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property BCP_splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BCP_splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_arrow_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_arrow_left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_arrow_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_arrow_right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_csv_reset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_csv_reset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_csv_set() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_csv_set", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_csv_setAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_csv_setAll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_left_reset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_left_reset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_resetAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_resetAll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property btn_right_set() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_right_set", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Button_CSVImport() As String
            Get
                Return ResourceManager.GetString("Column_Button_CSVImport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Button_MailRecieve() As String
            Get
                Return ResourceManager.GetString("Column_Button_MailRecieve", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Button_WEBImport() As String
            Get
                Return ResourceManager.GetString("Column_Button_WEBImport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_BigSmall() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_BigSmall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_BigSmall_BigToSmall() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_BigSmall_BigToSmall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_BigSmall_SmallToBig() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_BigSmall_SmallToBig", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HanZen() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HanZen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HanZen_HanToZen() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HanZen_HanToZen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HanZen_HanToZen_NotKana() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HanZen_HanToZen_NotKana", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HanZen_ZenToHan() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HanZen_ZenToHan", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HanZen_ZenToHan_NotKana() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HanZen_ZenToHan_NotKana", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HiraKana() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HiraKana", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HiraKana_HiraToKana() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HiraKana_HiraToKana", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_HiraKana_KanaToHira() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_HiraKana_KanaToHira", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_Sample() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_Sample", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_ZenNum() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_ZenNum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_ZenNum_NumKanji() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_ZenNum_NumKanji", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_CSVConvert_ZenNum_NumKanjiFigure() As String
            Get
                Return ResourceManager.GetString("Column_CSVConvert_ZenNum_NumKanjiFigure", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Column() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Column", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Condition() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Condition", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Config() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Config", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_CSVColumn() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_CSVColumn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_DBColumn() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_DBColumn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Detail() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Detail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Group() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Group", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_GroupName() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_GroupName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_No() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_No", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Not() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Not", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Order() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Order", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Select() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Select", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_DGVHeader_Value() As String
            Get
                Return ResourceManager.GetString("Column_DGVHeader_Value", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Font_Number() As String
            Get
                Return ResourceManager.GetString("Column_Font_Number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Font_Obun() As String
            Get
                Return ResourceManager.GetString("Column_Font_Obun", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Font_Wabun() As String
            Get
                Return ResourceManager.GetString("Column_Font_Wabun", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_FontRule_Exist() As String
            Get
                Return ResourceManager.GetString("Column_FontRule_Exist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_HaisoType_Type0() As String
            Get
                Return ResourceManager.GetString("Column_HaisoType_Type0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_HaisoType_Type1() As String
            Get
                Return ResourceManager.GetString("Column_HaisoType_Type1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_HaisoType_Type2() As String
            Get
                Return ResourceManager.GetString("Column_HaisoType_Type2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Lotate_Tate() As String
            Get
                Return ResourceManager.GetString("Column_Lotate_Tate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Lotate_Yoko() As String
            Get
                Return ResourceManager.GetString("Column_Lotate_Yoko", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Bunrui1() As String
            Get
                Return ResourceManager.GetString("Column_Master_Bunrui1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Bunrui2() As String
            Get
                Return ResourceManager.GetString("Column_Master_Bunrui2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Daishi() As String
            Get
                Return ResourceManager.GetString("Column_Master_Daishi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Font() As String
            Get
                Return ResourceManager.GetString("Column_Master_Font", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_FontCombi() As String
            Get
                Return ResourceManager.GetString("Column_Master_FontCombi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_FontRule() As String
            Get
                Return ResourceManager.GetString("Column_Master_FontRule", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Gaiji() As String
            Get
                Return ResourceManager.GetString("Column_Master_Gaiji", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Inyo() As String
            Get
                Return ResourceManager.GetString("Column_Master_Inyo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Jidori() As String
            Get
                Return ResourceManager.GetString("Column_Master_Jidori", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Mentsuke() As String
            Get
                Return ResourceManager.GetString("Column_Master_Mentsuke", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_Pattern() As String
            Get
                Return ResourceManager.GetString("Column_Master_Pattern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_PriceTable() As String
            Get
                Return ResourceManager.GetString("Column_Master_PriceTable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_SeisakuTanto() As String
            Get
                Return ResourceManager.GetString("Column_Master_SeisakuTanto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Master_SendPrice() As String
            Get
                Return ResourceManager.GetString("Column_Master_SendPrice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address1_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address1_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address1_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address1_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address1_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address1_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address2_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address2_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address2_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address2_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address2_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address2_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address3_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address3_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address3_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address3_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Address3_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Address3_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_AddressNm1() As String
            Get
                Return ResourceManager.GetString("Column_Name_AddressNm1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_AddressNm2() As String
            Get
                Return ResourceManager.GetString("Column_Name_AddressNm2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_AddressNm3() As String
            Get
                Return ResourceManager.GetString("Column_Name_AddressNm3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_BusyoNm1() As String
            Get
                Return ResourceManager.GetString("Column_Name_BusyoNm1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_BusyoNm2() As String
            Get
                Return ResourceManager.GetString("Column_Name_BusyoNm2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_BusyoNm3() As String
            Get
                Return ResourceManager.GetString("Column_Name_BusyoNm3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_ChoikiNo1() As String
            Get
                Return ResourceManager.GetString("Column_Name_ChoikiNo1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_ChoikiNo2() As String
            Get
                Return ResourceManager.GetString("Column_Name_ChoikiNo2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_ChoikiNo3() As String
            Get
                Return ResourceManager.GetString("Column_Name_ChoikiNo3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Email1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Email1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Email2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Email2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Email3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Email3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free10() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free4() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free5() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free6() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free7() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free8() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Free9() As String
            Get
                Return ResourceManager.GetString("Column_Name_Free9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image10() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image4() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image5() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image6() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image7() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image8() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Image9() As String
            Get
                Return ResourceManager.GetString("Column_Name_Image9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_KaisyaNm() As String
            Get
                Return ResourceManager.GetString("Column_Name_KaisyaNm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Keitai1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Keitai1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Keitai2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Keitai2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Keitai3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Keitai3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_KoyuImage() As String
            Get
                Return ResourceManager.GetString("Column_Name_KoyuImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_KyokuNo1() As String
            Get
                Return ResourceManager.GetString("Column_Name_KyokuNo1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_KyokuNo2() As String
            Get
                Return ResourceManager.GetString("Column_Name_KyokuNo2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_KyokuNo3() As String
            Get
                Return ResourceManager.GetString("Column_Name_KyokuNo3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_NameMei() As String
            Get
                Return ResourceManager.GetString("Column_Name_NameMei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_NameSei() As String
            Get
                Return ResourceManager.GetString("Column_Name_NameSei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_PasoID() As String
            Get
                Return ResourceManager.GetString("Column_Name_PasoID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_RubiMei() As String
            Get
                Return ResourceManager.GetString("Column_Name_RubiMei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_RubiSei() As String
            Get
                Return ResourceManager.GetString("Column_Name_RubiSei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SentakuImage1() As String
            Get
                Return ResourceManager.GetString("Column_Name_SentakuImage1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SentakuImage2() As String
            Get
                Return ResourceManager.GetString("Column_Name_SentakuImage2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SentakuImage3() As String
            Get
                Return ResourceManager.GetString("Column_Name_SentakuImage3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SentakuImage4() As String
            Get
                Return ResourceManager.GetString("Column_Name_SentakuImage4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_ShikakuNm1() As String
            Get
                Return ResourceManager.GetString("Column_Name_ShikakuNm1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_ShikakuNm2() As String
            Get
                Return ResourceManager.GetString("Column_Name_ShikakuNm2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SoshikiNm() As String
            Get
                Return ResourceManager.GetString("Column_Name_SoshikiNm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_SyainNo() As String
            Get
                Return ResourceManager.GetString("Column_Name_SyainNo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_4() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_5() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX1_6() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX1_6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_4() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_5() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX2_6() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX2_6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_1() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_2() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_3() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_4() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_5() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_TELFAX3_6() As String
            Get
                Return ResourceManager.GetString("Column_Name_TELFAX3_6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_URL() As String
            Get
                Return ResourceManager.GetString("Column_Name_URL", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_VoiceMail() As String
            Get
                Return ResourceManager.GetString("Column_Name_VoiceMail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_YakuNm1() As String
            Get
                Return ResourceManager.GetString("Column_Name_YakuNm1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_YakuNm2() As String
            Get
                Return ResourceManager.GetString("Column_Name_YakuNm2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Yubin1() As String
            Get
                Return ResourceManager.GetString("Column_Name_Yubin1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Yubin2() As String
            Get
                Return ResourceManager.GetString("Column_Name_Yubin2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Name_Yubin3() As String
            Get
                Return ResourceManager.GetString("Column_Name_Yubin3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_CSV() As String
            Get
                Return ResourceManager.GetString("Column_Output_CSV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_Label() As String
            Get
                Return ResourceManager.GetString("Column_Output_Label", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_Meisai() As String
            Get
                Return ResourceManager.GetString("Column_Output_Meisai", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_Nohin() As String
            Get
                Return ResourceManager.GetString("Column_Output_Nohin", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_OrderSheet() As String
            Get
                Return ResourceManager.GetString("Column_Output_OrderSheet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Output_Print() As String
            Get
                Return ResourceManager.GetString("Column_Output_Print", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Pattern_NumChg_Non() As String
            Get
                Return ResourceManager.GetString("Column_Pattern_NumChg_Non", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Pattern_NumChg_ZenKanji() As String
            Get
                Return ResourceManager.GetString("Column_Pattern_NumChg_ZenKanji", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Pattern_NumChg_ZenKanjiNotYubin() As String
            Get
                Return ResourceManager.GetString("Column_Pattern_NumChg_ZenKanjiNotYubin", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Pattern_NumChg_ZenNum() As String
            Get
                Return ResourceManager.GetString("Column_Pattern_NumChg_ZenNum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_PrintSide_Katamen() As String
            Get
                Return ResourceManager.GetString("Column_PrintSide_Katamen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_PrintSide_Omote() As String
            Get
                Return ResourceManager.GetString("Column_PrintSide_Omote", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_PrintSide_Ryomen() As String
            Get
                Return ResourceManager.GetString("Column_PrintSide_Ryomen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_PrintSide_Ura() As String
            Get
                Return ResourceManager.GetString("Column_PrintSide_Ura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_QRType_Contact() As String
            Get
                Return ResourceManager.GetString("Column_QRType_Contact", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_QRType_LINE() As String
            Get
                Return ResourceManager.GetString("Column_QRType_LINE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_QRType_Memo() As String
            Get
                Return ResourceManager.GetString("Column_QRType_Memo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_QRType_URL() As String
            Get
                Return ResourceManager.GetString("Column_QRType_URL", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_QRType_vCard() As String
            Get
                Return ResourceManager.GetString("Column_QRType_vCard", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_RubiType_Center() As String
            Get
                Return ResourceManager.GetString("Column_RubiType_Center", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_RubiType_EachCenter() As String
            Get
                Return ResourceManager.GetString("Column_RubiType_EachCenter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_RubiType_EachTop() As String
            Get
                Return ResourceManager.GetString("Column_RubiType_EachTop", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_RubiType_Mono() As String
            Get
                Return ResourceManager.GetString("Column_RubiType_Mono", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_RubiType_Normal() As String
            Get
                Return ResourceManager.GetString("Column_RubiType_Normal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_Before() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_Before", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_Between() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_Between", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_DateSetSearch() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_DateSetSearch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_Later() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_Later", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_NotPrint() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_NotPrint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Search_Date_Today() As String
            Get
                Return ResourceManager.GetString("Column_Search_Date_Today", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_Backup() As String
            Get
                Return ResourceManager.GetString("Column_Setting_Backup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_DataConvert() As String
            Get
                Return ResourceManager.GetString("Column_Setting_DataConvert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_Display() As String
            Get
                Return ResourceManager.GetString("Column_Setting_Display", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_GenkoCSVExport() As String
            Get
                Return ResourceManager.GetString("Column_Setting_GenkoCSVExport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_GenkoList() As String
            Get
                Return ResourceManager.GetString("Column_Setting_GenkoList", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_GenkoListEasy() As String
            Get
                Return ResourceManager.GetString("Column_Setting_GenkoListEasy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_Mail() As String
            Get
                Return ResourceManager.GetString("Column_Setting_Mail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_PDFOutput() As String
            Get
                Return ResourceManager.GetString("Column_Setting_PDFOutput", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_PrintHistory() As String
            Get
                Return ResourceManager.GetString("Column_Setting_PrintHistory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_PrintHistoryCSVExport() As String
            Get
                Return ResourceManager.GetString("Column_Setting_PrintHistoryCSVExport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Setting_Restore() As String
            Get
                Return ResourceManager.GetString("Column_Setting_Restore", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Sort_Ascending() As String
            Get
                Return ResourceManager.GetString("Column_Sort_Ascending", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Column_Sort_Descending() As String
            Get
                Return ResourceManager.GetString("Column_Sort_Descending", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property header_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("header_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_arrow_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_arrow_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_backup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_backup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_btn_search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_btn_search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_csv() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_csv", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_csv_export() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_csv_export", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_history() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_history", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_mail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_mail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_master() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_master", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_preview() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_preview", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_reload2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_reload2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_replace() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_replace", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_restore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_restore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_setting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_sort_delivery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-sort-delivery", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_sort_printside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-sort-printside", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property icon_web() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_web", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_CSVImport_New() As String
            Get
                Return ResourceManager.GetString("Msg_C_CSVImport_New", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_CSVImport_Update() As String
            Get
                Return ResourceManager.GetString("Msg_C_CSVImport_Update", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_DataConvert_Copy() As String
            Get
                Return ResourceManager.GetString("Msg_C_DataConvert_Copy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_DataConvert_DatabaseInfomationEmpty() As String
            Get
                Return ResourceManager.GetString("Msg_C_DataConvert_DatabaseInfomationEmpty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_DataConvert_FilePathEmpty() As String
            Get
                Return ResourceManager.GetString("Msg_C_DataConvert_FilePathEmpty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Delete() As String
            Get
                Return ResourceManager.GetString("Msg_C_Delete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Delete_GenkoGaiji() As String
            Get
                Return ResourceManager.GetString("Msg_C_Delete_GenkoGaiji", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_FontCache_Delete() As String
            Get
                Return ResourceManager.GetString("Msg_C_FontCache_Delete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_GenkoInput_Close() As String
            Get
                Return ResourceManager.GetString("Msg_C_GenkoInput_Close", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Import_Start() As String
            Get
                Return ResourceManager.GetString("Msg_C_Import_Start", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Inspection() As String
            Get
                Return ResourceManager.GetString("Msg_C_Inspection", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Lock_Release() As String
            Get
                Return ResourceManager.GetString("Msg_C_Lock_Release", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Mail_Recieve() As String
            Get
                Return ResourceManager.GetString("Msg_C_Mail_Recieve", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_ImageNotExist() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_ImageNotExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_MentsukeCount() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_MentsukeCount", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_PrintKatamenToRyomen() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_PrintKatamenToRyomen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_PrintOnlyKatamen() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_PrintOnlyKatamen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_PrintOnlyKatamen1() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_PrintOnlyKatamen1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_Print_TateYokoMix() As String
            Get
                Return ResourceManager.GetString("Msg_C_Print_TateYokoMix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_ProgramEnd() As String
            Get
                Return ResourceManager.GetString("Msg_C_ProgramEnd", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_C_ReplaceText_Empty() As String
            Get
                Return ResourceManager.GetString("Msg_C_ReplaceText_Empty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_AutoRecvType_NotSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_AutoRecvType_NotSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_AutoSelect_AddGroupMultiSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_AutoSelect_AddGroupMultiSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Backup_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Backup_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_BackupPath_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_BackupPath_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_BasePath_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_BasePath_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Bunrui1_NotSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_Bunrui1_NotSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_CardSize_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_CardSize_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Column_NonSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_Column_NonSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ColumnMax_Over() As String
            Get
                Return ResourceManager.GetString("Msg_E_ColumnMax_Over", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Config_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Config_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ConfigDecrypt_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_ConfigDecrypt_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ConvertSetting_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_ConvertSetting_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_CSVConvert_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_CSVConvert_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_CSVImport_NoRelation() As String
            Get
                Return ResourceManager.GetString("Msg_E_CSVImport_NoRelation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_DBConnect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_DBConnect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Delete_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Delete_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_DeleteCheck_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_DeleteCheck_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Export_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Export_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_File_NotExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_File_NotExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_File_Read() As String
            Get
                Return ResourceManager.GetString("Msg_E_File_Read", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FileOrFolderSelect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_FileOrFolderSelect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FileSelect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_FileSelect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FolderSelect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_FolderSelect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FolderSelect_NonExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_FolderSelect_NonExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FontID_AlreadyExistOrUnabled() As String
            Get
                Return ResourceManager.GetString("Msg_E_FontID_AlreadyExistOrUnabled", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FontID_Max() As String
            Get
                Return ResourceManager.GetString("Msg_E_FontID_Max", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FontRule_JTF() As String
            Get
                Return ResourceManager.GetString("Msg_E_FontRule_JTF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_FontRule_RuleLengthFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_FontRule_RuleLengthFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Form_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Form_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_GaijiSelect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_GaijiSelect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_GetCheckedDataFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_GetCheckedDataFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ID_AlreadyExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_ID_AlreadyExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ID_PatternFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_ID_PatternFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Import_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Import_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Import_Fail_FileNotExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_Import_Fail_FileNotExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Import_Fail_MailDetail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Import_Fail_MailDetail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Import_Fail_WebDetail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Import_Fail_WebDetail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Inspection_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Inspection_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_JidoriNewMax() As String
            Get
                Return ResourceManager.GetString("Msg_E_JidoriNewMax", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_JTF_NotRegistered() As String
            Get
                Return ResourceManager.GetString("Msg_E_JTF_NotRegistered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Label_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Label_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Label_NonExistStartPosition() As String
            Get
                Return ResourceManager.GetString("Msg_E_Label_NonExistStartPosition", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_LE_SamePrintOver() As String
            Get
                Return ResourceManager.GetString("Msg_E_LE_SamePrintOver", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_FailRegist() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_FailRegist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_LE_InputErr_PrintJob() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_LE_InputErr_PrintJob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_LE_InputErr_SamePrint() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_LE_InputErr_SamePrint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_LE_InputErr_SleepTime() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_LE_InputErr_SleepTime", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_LE_NotNumInputErr_SamePrint() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_LE_NotNumInputErr_SamePrint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_LE_NotNumInputErr_SleepTime() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_LE_NotNumInputErr_SleepTime", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_NonExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_NonExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_License_NonRegist() As String
            Get
                Return ResourceManager.GetString("Msg_E_License_NonRegist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_List_DataSelectFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_List_DataSelectFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Lock_DeleteFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Lock_DeleteFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Lock_EditFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Lock_EditFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_MailConnect_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_MailConnect_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_MailRecieving_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_MailRecieving_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Mentsuke_Non_Update() As String
            Get
                Return ResourceManager.GetString("Msg_E_Mentsuke_Non_Update", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Mentsuke_NonExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_Mentsuke_NonExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Mentsuke_NonSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_Mentsuke_NonSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Message() As String
            Get
                Return ResourceManager.GetString("Msg_E_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Nohin_ExcelNotInstall() As String
            Get
                Return ResourceManager.GetString("Msg_E_Nohin_ExcelNotInstall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_NowMailRecieving() As String
            Get
                Return ResourceManager.GetString("Msg_E_NowMailRecieving", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Offset_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Offset_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_PaperSize_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_PaperSize_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Path_Fail_PDF() As String
            Get
                Return ResourceManager.GetString("Msg_E_Path_Fail_PDF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Pattern_OpenFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Pattern_OpenFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Pattern_PrintSideChangeFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Pattern_PrintSideChangeFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_PatternPath_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_PatternPath_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_PBSWebData_NotFound() As String
            Get
                Return ResourceManager.GetString("Msg_E_PBSWebData_NotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Preview() As String
            Get
                Return ResourceManager.GetString("Msg_E_Preview", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_AokiAuto2() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_AokiAuto2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_QuarinorAuto2() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_QuarinorAuto2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_DefaultPrinterChangeFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_DefaultPrinterChangeFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_ErrorExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_ErrorExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_Fail_PDFOutput() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_Fail_PDFOutput", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_PDFPrintMax() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_PDFPrintMax", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_PrinterNotSelected() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_PrinterNotSelected", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_PrintOnlyKatamen() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_PrintOnlyKatamen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_PrintSideNotSelect() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_PrintSideNotSelect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_SetBaseLine() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_SetBaseLine", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_SetEpsOffset() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_SetEpsOffset", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_SetRyomenOffset() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_SetRyomenOffset", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_SurimenPrintFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_SurimenPrintFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Print_UtfToPdf() As String
            Get
                Return ResourceManager.GetString("Msg_E_Print_UtfToPdf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Printer_CantUse() As String
            Get
                Return ResourceManager.GetString("Msg_E_Printer_CantUse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Printer_TimeOut() As String
            Get
                Return ResourceManager.GetString("Msg_E_Printer_TimeOut", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Program_DoubleExecute() As String
            Get
                Return ResourceManager.GetString("Msg_E_Program_DoubleExecute", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Program_EndFailMailRecieving() As String
            Get
                Return ResourceManager.GetString("Msg_E_Program_EndFailMailRecieving", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Regist_ZeroData() As String
            Get
                Return ResourceManager.GetString("Msg_E_Regist_ZeroData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Replace_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Replace_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Report_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Report_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_ReportCheck_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_ReportCheck_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Resize_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Resize_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Restore_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Restore_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Save_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_Save_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Search_NotAdd() As String
            Get
                Return ResourceManager.GetString("Msg_E_Search_NotAdd", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SearchDate_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_SearchDate_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SearchGroup_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_SearchGroup_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SensorMark_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_SensorMark_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SensorMark_SizeFail() As String
            Get
                Return ResourceManager.GetString("Msg_E_SensorMark_SizeFail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SensorMark_TomboOff() As String
            Get
                Return ResourceManager.GetString("Msg_E_SensorMark_TomboOff", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_SouhuCheck_Fail() As String
            Get
                Return ResourceManager.GetString("Msg_E_SouhuCheck_Fail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Time_AlreadyExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_Time_AlreadyExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Time_LessInterval() As String
            Get
                Return ResourceManager.GetString("Msg_E_Time_LessInterval", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_E_Time_NotExist() As String
            Get
                Return ResourceManager.GetString("Msg_E_Time_NotExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_BCPConvert_success() As String
            Get
                Return ResourceManager.GetString("Msg_I_BCPConvert_success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Clear_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Clear_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Daishi_Change() As String
            Get
                Return ResourceManager.GetString("Msg_I_Daishi_Change", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Delete_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Delete_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Export_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Export_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Import_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Import_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Inspection_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Inspection_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Label_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Label_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_License_NoticeExpireDate() As String
            Get
                Return ResourceManager.GetString("Msg_I_License_NoticeExpireDate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_License_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_License_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Mail_NonExist() As String
            Get
                Return ResourceManager.GetString("Msg_I_Mail_NonExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Mail_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Mail_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_MailConnect_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_MailConnect_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_OrderSheet_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_OrderSheet_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Preset_Delete() As String
            Get
                Return ResourceManager.GetString("Msg_I_Preset_Delete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Preset_Insert() As String
            Get
                Return ResourceManager.GetString("Msg_I_Preset_Insert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Preset_Update() As String
            Get
                Return ResourceManager.GetString("Msg_I_Preset_Update", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Print_Cancel() As String
            Get
                Return ResourceManager.GetString("Msg_I_Print_Cancel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Print_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Print_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Process_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Process_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Replace_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Replace_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Report_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Report_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Save_Success() As String
            Get
                Return ResourceManager.GetString("Msg_I_Save_Success", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Search_MaxOver() As String
            Get
                Return ResourceManager.GetString("Msg_I_Search_MaxOver", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_I_Search_NonExist() As String
            Get
                Return ResourceManager.GetString("Msg_I_Search_NonExist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_Title_Confirm() As String
            Get
                Return ResourceManager.GetString("Msg_Title_Confirm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_Title_Error() As String
            Get
                Return ResourceManager.GetString("Msg_Title_Error", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property Msg_Title_Info() As String
            Get
                Return ResourceManager.GetString("Msg_Title_Info", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property splash01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splash01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_CC8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_CC8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Hyphen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Hyphen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Num9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Num9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Start() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Start", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property Yubin_Stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Yubin_Stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
