'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Namespace My.Resources
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class resLanguage
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CWLite.resLanguage", GetType(resLanguage).Assembly)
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
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property icoWarning() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoWarning", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imWarning2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imWarning2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1001() As String
        Get
            Return ResourceManager.GetString("r1001", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1002() As String
        Get
            Return ResourceManager.GetString("r1002", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1003() As String
        Get
            Return ResourceManager.GetString("r1003", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1004() As String
        Get
            Return ResourceManager.GetString("r1004", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1005() As String
        Get
            Return ResourceManager.GetString("r1005", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1006() As String
        Get
            Return ResourceManager.GetString("r1006", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1007() As String
        Get
            Return ResourceManager.GetString("r1007", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1009() As String
        Get
            Return ResourceManager.GetString("r1009", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r101() As String
        Get
            Return ResourceManager.GetString("r101", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1010() As String
        Get
            Return ResourceManager.GetString("r1010", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1011() As String
        Get
            Return ResourceManager.GetString("r1011", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1012() As String
        Get
            Return ResourceManager.GetString("r1012", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1013() As String
        Get
            Return ResourceManager.GetString("r1013", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1014() As String
        Get
            Return ResourceManager.GetString("r1014", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1015() As String
        Get
            Return ResourceManager.GetString("r1015", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1016() As String
        Get
            Return ResourceManager.GetString("r1016", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1017() As String
        Get
            Return ResourceManager.GetString("r1017", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1018() As String
        Get
            Return ResourceManager.GetString("r1018", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1019() As String
        Get
            Return ResourceManager.GetString("r1019", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r102() As String
        Get
            Return ResourceManager.GetString("r102", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1020() As String
        Get
            Return ResourceManager.GetString("r1020", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1021() As String
        Get
            Return ResourceManager.GetString("r1021", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1022() As String
        Get
            Return ResourceManager.GetString("r1022", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1023() As String
        Get
            Return ResourceManager.GetString("r1023", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1024() As String
        Get
            Return ResourceManager.GetString("r1024", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1025() As String
        Get
            Return ResourceManager.GetString("r1025", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1026() As String
        Get
            Return ResourceManager.GetString("r1026", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1027() As String
        Get
            Return ResourceManager.GetString("r1027", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1028() As String
        Get
            Return ResourceManager.GetString("r1028", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1029() As String
        Get
            Return ResourceManager.GetString("r1029", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r103() As String
        Get
            Return ResourceManager.GetString("r103", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1030() As String
        Get
            Return ResourceManager.GetString("r1030", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1031() As String
        Get
            Return ResourceManager.GetString("r1031", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1032() As String
        Get
            Return ResourceManager.GetString("r1032", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1033() As String
        Get
            Return ResourceManager.GetString("r1033", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1034() As String
        Get
            Return ResourceManager.GetString("r1034", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1035() As String
        Get
            Return ResourceManager.GetString("r1035", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1036() As String
        Get
            Return ResourceManager.GetString("r1036", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1037() As String
        Get
            Return ResourceManager.GetString("r1037", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1038() As String
        Get
            Return ResourceManager.GetString("r1038", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1039() As String
        Get
            Return ResourceManager.GetString("r1039", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r104() As String
        Get
            Return ResourceManager.GetString("r104", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1040() As String
        Get
            Return ResourceManager.GetString("r1040", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1041() As String
        Get
            Return ResourceManager.GetString("r1041", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r105() As String
        Get
            Return ResourceManager.GetString("r105", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r106() As String
        Get
            Return ResourceManager.GetString("r106", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r107() As String
        Get
            Return ResourceManager.GetString("r107", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r109() As String
        Get
            Return ResourceManager.GetString("r109", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r110() As String
        Get
            Return ResourceManager.GetString("r110", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1101() As String
        Get
            Return ResourceManager.GetString("r1101", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1102() As String
        Get
            Return ResourceManager.GetString("r1102", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1103() As String
        Get
            Return ResourceManager.GetString("r1103", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1104() As String
        Get
            Return ResourceManager.GetString("r1104", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1105() As String
        Get
            Return ResourceManager.GetString("r1105", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1106() As String
        Get
            Return ResourceManager.GetString("r1106", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1107() As String
        Get
            Return ResourceManager.GetString("r1107", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1109() As String
        Get
            Return ResourceManager.GetString("r1109", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r111() As String
        Get
            Return ResourceManager.GetString("r111", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1110() As String
        Get
            Return ResourceManager.GetString("r1110", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1111() As String
        Get
            Return ResourceManager.GetString("r1111", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1112() As String
        Get
            Return ResourceManager.GetString("r1112", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1113() As String
        Get
            Return ResourceManager.GetString("r1113", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1114() As String
        Get
            Return ResourceManager.GetString("r1114", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1115() As String
        Get
            Return ResourceManager.GetString("r1115", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1116() As String
        Get
            Return ResourceManager.GetString("r1116", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1117() As String
        Get
            Return ResourceManager.GetString("r1117", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1118() As String
        Get
            Return ResourceManager.GetString("r1118", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1119() As String
        Get
            Return ResourceManager.GetString("r1119", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r112() As String
        Get
            Return ResourceManager.GetString("r112", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1120() As String
        Get
            Return ResourceManager.GetString("r1120", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1121() As String
        Get
            Return ResourceManager.GetString("r1121", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1122() As String
        Get
            Return ResourceManager.GetString("r1122", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1123() As String
        Get
            Return ResourceManager.GetString("r1123", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1124() As String
        Get
            Return ResourceManager.GetString("r1124", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1125() As String
        Get
            Return ResourceManager.GetString("r1125", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1126() As String
        Get
            Return ResourceManager.GetString("r1126", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1127() As String
        Get
            Return ResourceManager.GetString("r1127", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1128() As String
        Get
            Return ResourceManager.GetString("r1128", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1129() As String
        Get
            Return ResourceManager.GetString("r1129", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r113() As String
        Get
            Return ResourceManager.GetString("r113", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1130() As String
        Get
            Return ResourceManager.GetString("r1130", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1131() As String
        Get
            Return ResourceManager.GetString("r1131", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1132() As String
        Get
            Return ResourceManager.GetString("r1132", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1133() As String
        Get
            Return ResourceManager.GetString("r1133", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1134() As String
        Get
            Return ResourceManager.GetString("r1134", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1135() As String
        Get
            Return ResourceManager.GetString("r1135", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1136() As String
        Get
            Return ResourceManager.GetString("r1136", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1137() As String
        Get
            Return ResourceManager.GetString("r1137", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1138() As String
        Get
            Return ResourceManager.GetString("r1138", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1139() As String
        Get
            Return ResourceManager.GetString("r1139", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r114() As String
        Get
            Return ResourceManager.GetString("r114", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1140() As String
        Get
            Return ResourceManager.GetString("r1140", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1141() As String
        Get
            Return ResourceManager.GetString("r1141", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r115() As String
        Get
            Return ResourceManager.GetString("r115", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r116() As String
        Get
            Return ResourceManager.GetString("r116", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r117() As String
        Get
            Return ResourceManager.GetString("r117", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r118() As String
        Get
            Return ResourceManager.GetString("r118", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r119() As String
        Get
            Return ResourceManager.GetString("r119", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r120() As String
        Get
            Return ResourceManager.GetString("r120", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1201() As String
        Get
            Return ResourceManager.GetString("r1201", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1202() As String
        Get
            Return ResourceManager.GetString("r1202", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1203() As String
        Get
            Return ResourceManager.GetString("r1203", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1204() As String
        Get
            Return ResourceManager.GetString("r1204", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1205() As String
        Get
            Return ResourceManager.GetString("r1205", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1206() As String
        Get
            Return ResourceManager.GetString("r1206", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1207() As String
        Get
            Return ResourceManager.GetString("r1207", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1209() As String
        Get
            Return ResourceManager.GetString("r1209", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r121() As String
        Get
            Return ResourceManager.GetString("r121", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1210() As String
        Get
            Return ResourceManager.GetString("r1210", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1211() As String
        Get
            Return ResourceManager.GetString("r1211", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1212() As String
        Get
            Return ResourceManager.GetString("r1212", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1213() As String
        Get
            Return ResourceManager.GetString("r1213", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1214() As String
        Get
            Return ResourceManager.GetString("r1214", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1215() As String
        Get
            Return ResourceManager.GetString("r1215", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1216() As String
        Get
            Return ResourceManager.GetString("r1216", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1217() As String
        Get
            Return ResourceManager.GetString("r1217", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1218() As String
        Get
            Return ResourceManager.GetString("r1218", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1219() As String
        Get
            Return ResourceManager.GetString("r1219", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r122() As String
        Get
            Return ResourceManager.GetString("r122", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1220() As String
        Get
            Return ResourceManager.GetString("r1220", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1221() As String
        Get
            Return ResourceManager.GetString("r1221", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1222() As String
        Get
            Return ResourceManager.GetString("r1222", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1223() As String
        Get
            Return ResourceManager.GetString("r1223", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1224() As String
        Get
            Return ResourceManager.GetString("r1224", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1225() As String
        Get
            Return ResourceManager.GetString("r1225", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1226() As String
        Get
            Return ResourceManager.GetString("r1226", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1227() As String
        Get
            Return ResourceManager.GetString("r1227", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1228() As String
        Get
            Return ResourceManager.GetString("r1228", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1229() As String
        Get
            Return ResourceManager.GetString("r1229", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r123() As String
        Get
            Return ResourceManager.GetString("r123", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1230() As String
        Get
            Return ResourceManager.GetString("r1230", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1231() As String
        Get
            Return ResourceManager.GetString("r1231", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1232() As String
        Get
            Return ResourceManager.GetString("r1232", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1233() As String
        Get
            Return ResourceManager.GetString("r1233", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1234() As String
        Get
            Return ResourceManager.GetString("r1234", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1235() As String
        Get
            Return ResourceManager.GetString("r1235", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1236() As String
        Get
            Return ResourceManager.GetString("r1236", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1237() As String
        Get
            Return ResourceManager.GetString("r1237", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1238() As String
        Get
            Return ResourceManager.GetString("r1238", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1239() As String
        Get
            Return ResourceManager.GetString("r1239", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r124() As String
        Get
            Return ResourceManager.GetString("r124", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1240() As String
        Get
            Return ResourceManager.GetString("r1240", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1241() As String
        Get
            Return ResourceManager.GetString("r1241", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r125() As String
        Get
            Return ResourceManager.GetString("r125", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r126() As String
        Get
            Return ResourceManager.GetString("r126", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r127() As String
        Get
            Return ResourceManager.GetString("r127", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r128() As String
        Get
            Return ResourceManager.GetString("r128", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r129() As String
        Get
            Return ResourceManager.GetString("r129", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r130() As String
        Get
            Return ResourceManager.GetString("r130", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1301() As String
        Get
            Return ResourceManager.GetString("r1301", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1302() As String
        Get
            Return ResourceManager.GetString("r1302", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1303() As String
        Get
            Return ResourceManager.GetString("r1303", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1304() As String
        Get
            Return ResourceManager.GetString("r1304", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1305() As String
        Get
            Return ResourceManager.GetString("r1305", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1306() As String
        Get
            Return ResourceManager.GetString("r1306", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1307() As String
        Get
            Return ResourceManager.GetString("r1307", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1309() As String
        Get
            Return ResourceManager.GetString("r1309", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r131() As String
        Get
            Return ResourceManager.GetString("r131", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1310() As String
        Get
            Return ResourceManager.GetString("r1310", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1311() As String
        Get
            Return ResourceManager.GetString("r1311", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1312() As String
        Get
            Return ResourceManager.GetString("r1312", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1313() As String
        Get
            Return ResourceManager.GetString("r1313", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1314() As String
        Get
            Return ResourceManager.GetString("r1314", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1316() As String
        Get
            Return ResourceManager.GetString("r1316", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1317() As String
        Get
            Return ResourceManager.GetString("r1317", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1318() As String
        Get
            Return ResourceManager.GetString("r1318", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1319() As String
        Get
            Return ResourceManager.GetString("r1319", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r132() As String
        Get
            Return ResourceManager.GetString("r132", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1320() As String
        Get
            Return ResourceManager.GetString("r1320", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1321() As String
        Get
            Return ResourceManager.GetString("r1321", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1322() As String
        Get
            Return ResourceManager.GetString("r1322", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1323() As String
        Get
            Return ResourceManager.GetString("r1323", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1324() As String
        Get
            Return ResourceManager.GetString("r1324", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1325() As String
        Get
            Return ResourceManager.GetString("r1325", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1326() As String
        Get
            Return ResourceManager.GetString("r1326", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1327() As String
        Get
            Return ResourceManager.GetString("r1327", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1328() As String
        Get
            Return ResourceManager.GetString("r1328", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1329() As String
        Get
            Return ResourceManager.GetString("r1329", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r133() As String
        Get
            Return ResourceManager.GetString("r133", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1330() As String
        Get
            Return ResourceManager.GetString("r1330", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1331() As String
        Get
            Return ResourceManager.GetString("r1331", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1332() As String
        Get
            Return ResourceManager.GetString("r1332", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1333() As String
        Get
            Return ResourceManager.GetString("r1333", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1334() As String
        Get
            Return ResourceManager.GetString("r1334", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1335() As String
        Get
            Return ResourceManager.GetString("r1335", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1336() As String
        Get
            Return ResourceManager.GetString("r1336", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1337() As String
        Get
            Return ResourceManager.GetString("r1337", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1338() As String
        Get
            Return ResourceManager.GetString("r1338", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1339() As String
        Get
            Return ResourceManager.GetString("r1339", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r134() As String
        Get
            Return ResourceManager.GetString("r134", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1340() As String
        Get
            Return ResourceManager.GetString("r1340", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1341() As String
        Get
            Return ResourceManager.GetString("r1341", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r135() As String
        Get
            Return ResourceManager.GetString("r135", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r136() As String
        Get
            Return ResourceManager.GetString("r136", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r137() As String
        Get
            Return ResourceManager.GetString("r137", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r138() As String
        Get
            Return ResourceManager.GetString("r138", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r139() As String
        Get
            Return ResourceManager.GetString("r139", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r140() As String
        Get
            Return ResourceManager.GetString("r140", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1401() As String
        Get
            Return ResourceManager.GetString("r1401", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1402() As String
        Get
            Return ResourceManager.GetString("r1402", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1403() As String
        Get
            Return ResourceManager.GetString("r1403", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1404() As String
        Get
            Return ResourceManager.GetString("r1404", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1405() As String
        Get
            Return ResourceManager.GetString("r1405", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1406() As String
        Get
            Return ResourceManager.GetString("r1406", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1407() As String
        Get
            Return ResourceManager.GetString("r1407", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1408() As String
        Get
            Return ResourceManager.GetString("r1408", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1409() As String
        Get
            Return ResourceManager.GetString("r1409", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r141() As String
        Get
            Return ResourceManager.GetString("r141", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1410() As String
        Get
            Return ResourceManager.GetString("r1410", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1411() As String
        Get
            Return ResourceManager.GetString("r1411", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1412() As String
        Get
            Return ResourceManager.GetString("r1412", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1413() As String
        Get
            Return ResourceManager.GetString("r1413", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1414() As String
        Get
            Return ResourceManager.GetString("r1414", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1415() As String
        Get
            Return ResourceManager.GetString("r1415", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1416() As String
        Get
            Return ResourceManager.GetString("r1416", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1417() As String
        Get
            Return ResourceManager.GetString("r1417", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1418() As String
        Get
            Return ResourceManager.GetString("r1418", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1419() As String
        Get
            Return ResourceManager.GetString("r1419", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1420() As String
        Get
            Return ResourceManager.GetString("r1420", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1421() As String
        Get
            Return ResourceManager.GetString("r1421", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1422() As String
        Get
            Return ResourceManager.GetString("r1422", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1423() As String
        Get
            Return ResourceManager.GetString("r1423", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1424() As String
        Get
            Return ResourceManager.GetString("r1424", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1425() As String
        Get
            Return ResourceManager.GetString("r1425", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1426() As String
        Get
            Return ResourceManager.GetString("r1426", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1427() As String
        Get
            Return ResourceManager.GetString("r1427", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1428() As String
        Get
            Return ResourceManager.GetString("r1428", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1429() As String
        Get
            Return ResourceManager.GetString("r1429", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1430() As String
        Get
            Return ResourceManager.GetString("r1430", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1431() As String
        Get
            Return ResourceManager.GetString("r1431", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1432() As String
        Get
            Return ResourceManager.GetString("r1432", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1433() As String
        Get
            Return ResourceManager.GetString("r1433", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1434() As String
        Get
            Return ResourceManager.GetString("r1434", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1435() As String
        Get
            Return ResourceManager.GetString("r1435", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1436() As String
        Get
            Return ResourceManager.GetString("r1436", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1437() As String
        Get
            Return ResourceManager.GetString("r1437", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1438() As String
        Get
            Return ResourceManager.GetString("r1438", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1439() As String
        Get
            Return ResourceManager.GetString("r1439", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1440() As String
        Get
            Return ResourceManager.GetString("r1440", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r1441() As String
        Get
            Return ResourceManager.GetString("r1441", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r201() As String
        Get
            Return ResourceManager.GetString("r201", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r202() As String
        Get
            Return ResourceManager.GetString("r202", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r203() As String
        Get
            Return ResourceManager.GetString("r203", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r204() As String
        Get
            Return ResourceManager.GetString("r204", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r205() As String
        Get
            Return ResourceManager.GetString("r205", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r206() As String
        Get
            Return ResourceManager.GetString("r206", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r207() As String
        Get
            Return ResourceManager.GetString("r207", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r209() As String
        Get
            Return ResourceManager.GetString("r209", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r210() As String
        Get
            Return ResourceManager.GetString("r210", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r211() As String
        Get
            Return ResourceManager.GetString("r211", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r212() As String
        Get
            Return ResourceManager.GetString("r212", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r213() As String
        Get
            Return ResourceManager.GetString("r213", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r214() As String
        Get
            Return ResourceManager.GetString("r214", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r215() As String
        Get
            Return ResourceManager.GetString("r215", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r216() As String
        Get
            Return ResourceManager.GetString("r216", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r217() As String
        Get
            Return ResourceManager.GetString("r217", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r218() As String
        Get
            Return ResourceManager.GetString("r218", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r219() As String
        Get
            Return ResourceManager.GetString("r219", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r220() As String
        Get
            Return ResourceManager.GetString("r220", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r221() As String
        Get
            Return ResourceManager.GetString("r221", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r222() As String
        Get
            Return ResourceManager.GetString("r222", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r223() As String
        Get
            Return ResourceManager.GetString("r223", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r224() As String
        Get
            Return ResourceManager.GetString("r224", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r225() As String
        Get
            Return ResourceManager.GetString("r225", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r226() As String
        Get
            Return ResourceManager.GetString("r226", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r227() As String
        Get
            Return ResourceManager.GetString("r227", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r228() As String
        Get
            Return ResourceManager.GetString("r228", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r229() As String
        Get
            Return ResourceManager.GetString("r229", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r230() As String
        Get
            Return ResourceManager.GetString("r230", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r231() As String
        Get
            Return ResourceManager.GetString("r231", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r232() As String
        Get
            Return ResourceManager.GetString("r232", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r233() As String
        Get
            Return ResourceManager.GetString("r233", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r234() As String
        Get
            Return ResourceManager.GetString("r234", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r235() As String
        Get
            Return ResourceManager.GetString("r235", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r236() As String
        Get
            Return ResourceManager.GetString("r236", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r237() As String
        Get
            Return ResourceManager.GetString("r237", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r238() As String
        Get
            Return ResourceManager.GetString("r238", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r239() As String
        Get
            Return ResourceManager.GetString("r239", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r240() As String
        Get
            Return ResourceManager.GetString("r240", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r241() As String
        Get
            Return ResourceManager.GetString("r241", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r301() As String
        Get
            Return ResourceManager.GetString("r301", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r302() As String
        Get
            Return ResourceManager.GetString("r302", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r303() As String
        Get
            Return ResourceManager.GetString("r303", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r304() As String
        Get
            Return ResourceManager.GetString("r304", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r305() As String
        Get
            Return ResourceManager.GetString("r305", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r306() As String
        Get
            Return ResourceManager.GetString("r306", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r307() As String
        Get
            Return ResourceManager.GetString("r307", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r309() As String
        Get
            Return ResourceManager.GetString("r309", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r310() As String
        Get
            Return ResourceManager.GetString("r310", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r311() As String
        Get
            Return ResourceManager.GetString("r311", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r312() As String
        Get
            Return ResourceManager.GetString("r312", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r313() As String
        Get
            Return ResourceManager.GetString("r313", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r314() As String
        Get
            Return ResourceManager.GetString("r314", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r315() As String
        Get
            Return ResourceManager.GetString("r315", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r316() As String
        Get
            Return ResourceManager.GetString("r316", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r317() As String
        Get
            Return ResourceManager.GetString("r317", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r318() As String
        Get
            Return ResourceManager.GetString("r318", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r319() As String
        Get
            Return ResourceManager.GetString("r319", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r320() As String
        Get
            Return ResourceManager.GetString("r320", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r321() As String
        Get
            Return ResourceManager.GetString("r321", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r322() As String
        Get
            Return ResourceManager.GetString("r322", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r323() As String
        Get
            Return ResourceManager.GetString("r323", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r324() As String
        Get
            Return ResourceManager.GetString("r324", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r325() As String
        Get
            Return ResourceManager.GetString("r325", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r326() As String
        Get
            Return ResourceManager.GetString("r326", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r327() As String
        Get
            Return ResourceManager.GetString("r327", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r328() As String
        Get
            Return ResourceManager.GetString("r328", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r329() As String
        Get
            Return ResourceManager.GetString("r329", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r330() As String
        Get
            Return ResourceManager.GetString("r330", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r331() As String
        Get
            Return ResourceManager.GetString("r331", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r332() As String
        Get
            Return ResourceManager.GetString("r332", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r333() As String
        Get
            Return ResourceManager.GetString("r333", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r334() As String
        Get
            Return ResourceManager.GetString("r334", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r335() As String
        Get
            Return ResourceManager.GetString("r335", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r336() As String
        Get
            Return ResourceManager.GetString("r336", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r337() As String
        Get
            Return ResourceManager.GetString("r337", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r338() As String
        Get
            Return ResourceManager.GetString("r338", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r339() As String
        Get
            Return ResourceManager.GetString("r339", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r340() As String
        Get
            Return ResourceManager.GetString("r340", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r341() As String
        Get
            Return ResourceManager.GetString("r341", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r401() As String
        Get
            Return ResourceManager.GetString("r401", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r402() As String
        Get
            Return ResourceManager.GetString("r402", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r403() As String
        Get
            Return ResourceManager.GetString("r403", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r404() As String
        Get
            Return ResourceManager.GetString("r404", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r405() As String
        Get
            Return ResourceManager.GetString("r405", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r406() As String
        Get
            Return ResourceManager.GetString("r406", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r407() As String
        Get
            Return ResourceManager.GetString("r407", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r409() As String
        Get
            Return ResourceManager.GetString("r409", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r410() As String
        Get
            Return ResourceManager.GetString("r410", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r411() As String
        Get
            Return ResourceManager.GetString("r411", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r412() As String
        Get
            Return ResourceManager.GetString("r412", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r413() As String
        Get
            Return ResourceManager.GetString("r413", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r414() As String
        Get
            Return ResourceManager.GetString("r414", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r415() As String
        Get
            Return ResourceManager.GetString("r415", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r416() As String
        Get
            Return ResourceManager.GetString("r416", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r417() As String
        Get
            Return ResourceManager.GetString("r417", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r418() As String
        Get
            Return ResourceManager.GetString("r418", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r419() As String
        Get
            Return ResourceManager.GetString("r419", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r420() As String
        Get
            Return ResourceManager.GetString("r420", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r421() As String
        Get
            Return ResourceManager.GetString("r421", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r422() As String
        Get
            Return ResourceManager.GetString("r422", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r423() As String
        Get
            Return ResourceManager.GetString("r423", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r424() As String
        Get
            Return ResourceManager.GetString("r424", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r425() As String
        Get
            Return ResourceManager.GetString("r425", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r426() As String
        Get
            Return ResourceManager.GetString("r426", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r427() As String
        Get
            Return ResourceManager.GetString("r427", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r428() As String
        Get
            Return ResourceManager.GetString("r428", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r429() As String
        Get
            Return ResourceManager.GetString("r429", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r430() As String
        Get
            Return ResourceManager.GetString("r430", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r431() As String
        Get
            Return ResourceManager.GetString("r431", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r432() As String
        Get
            Return ResourceManager.GetString("r432", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r433() As String
        Get
            Return ResourceManager.GetString("r433", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r434() As String
        Get
            Return ResourceManager.GetString("r434", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r435() As String
        Get
            Return ResourceManager.GetString("r435", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r436() As String
        Get
            Return ResourceManager.GetString("r436", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r437() As String
        Get
            Return ResourceManager.GetString("r437", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r438() As String
        Get
            Return ResourceManager.GetString("r438", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r439() As String
        Get
            Return ResourceManager.GetString("r439", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r440() As String
        Get
            Return ResourceManager.GetString("r440", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r441() As String
        Get
            Return ResourceManager.GetString("r441", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r501() As String
        Get
            Return ResourceManager.GetString("r501", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r502() As String
        Get
            Return ResourceManager.GetString("r502", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r503() As String
        Get
            Return ResourceManager.GetString("r503", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r504() As String
        Get
            Return ResourceManager.GetString("r504", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r505() As String
        Get
            Return ResourceManager.GetString("r505", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r506() As String
        Get
            Return ResourceManager.GetString("r506", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r507() As String
        Get
            Return ResourceManager.GetString("r507", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r509() As String
        Get
            Return ResourceManager.GetString("r509", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r510() As String
        Get
            Return ResourceManager.GetString("r510", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r511() As String
        Get
            Return ResourceManager.GetString("r511", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r512() As String
        Get
            Return ResourceManager.GetString("r512", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r513() As String
        Get
            Return ResourceManager.GetString("r513", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r514() As String
        Get
            Return ResourceManager.GetString("r514", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r515() As String
        Get
            Return ResourceManager.GetString("r515", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r516() As String
        Get
            Return ResourceManager.GetString("r516", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r517() As String
        Get
            Return ResourceManager.GetString("r517", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r518() As String
        Get
            Return ResourceManager.GetString("r518", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r519() As String
        Get
            Return ResourceManager.GetString("r519", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r520() As String
        Get
            Return ResourceManager.GetString("r520", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r521() As String
        Get
            Return ResourceManager.GetString("r521", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r522() As String
        Get
            Return ResourceManager.GetString("r522", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r523() As String
        Get
            Return ResourceManager.GetString("r523", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r524() As String
        Get
            Return ResourceManager.GetString("r524", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r525() As String
        Get
            Return ResourceManager.GetString("r525", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r526() As String
        Get
            Return ResourceManager.GetString("r526", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r527() As String
        Get
            Return ResourceManager.GetString("r527", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r528() As String
        Get
            Return ResourceManager.GetString("r528", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r529() As String
        Get
            Return ResourceManager.GetString("r529", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r530() As String
        Get
            Return ResourceManager.GetString("r530", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r531() As String
        Get
            Return ResourceManager.GetString("r531", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r532() As String
        Get
            Return ResourceManager.GetString("r532", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r533() As String
        Get
            Return ResourceManager.GetString("r533", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r534() As String
        Get
            Return ResourceManager.GetString("r534", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r535() As String
        Get
            Return ResourceManager.GetString("r535", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r536() As String
        Get
            Return ResourceManager.GetString("r536", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r537() As String
        Get
            Return ResourceManager.GetString("r537", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r538() As String
        Get
            Return ResourceManager.GetString("r538", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r539() As String
        Get
            Return ResourceManager.GetString("r539", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r540() As String
        Get
            Return ResourceManager.GetString("r540", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r541() As String
        Get
            Return ResourceManager.GetString("r541", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r601() As String
        Get
            Return ResourceManager.GetString("r601", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r602() As String
        Get
            Return ResourceManager.GetString("r602", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r603() As String
        Get
            Return ResourceManager.GetString("r603", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r604() As String
        Get
            Return ResourceManager.GetString("r604", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r605() As String
        Get
            Return ResourceManager.GetString("r605", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r606() As String
        Get
            Return ResourceManager.GetString("r606", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r607() As String
        Get
            Return ResourceManager.GetString("r607", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r609() As String
        Get
            Return ResourceManager.GetString("r609", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r610() As String
        Get
            Return ResourceManager.GetString("r610", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r611() As String
        Get
            Return ResourceManager.GetString("r611", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r612() As String
        Get
            Return ResourceManager.GetString("r612", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r613() As String
        Get
            Return ResourceManager.GetString("r613", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r614() As String
        Get
            Return ResourceManager.GetString("r614", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r615() As String
        Get
            Return ResourceManager.GetString("r615", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r616() As String
        Get
            Return ResourceManager.GetString("r616", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r617() As String
        Get
            Return ResourceManager.GetString("r617", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r618() As String
        Get
            Return ResourceManager.GetString("r618", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r619() As String
        Get
            Return ResourceManager.GetString("r619", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r620() As String
        Get
            Return ResourceManager.GetString("r620", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r621() As String
        Get
            Return ResourceManager.GetString("r621", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r622() As String
        Get
            Return ResourceManager.GetString("r622", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r623() As String
        Get
            Return ResourceManager.GetString("r623", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r624() As String
        Get
            Return ResourceManager.GetString("r624", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r625() As String
        Get
            Return ResourceManager.GetString("r625", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r626() As String
        Get
            Return ResourceManager.GetString("r626", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r627() As String
        Get
            Return ResourceManager.GetString("r627", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r628() As String
        Get
            Return ResourceManager.GetString("r628", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r629() As String
        Get
            Return ResourceManager.GetString("r629", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r630() As String
        Get
            Return ResourceManager.GetString("r630", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r631() As String
        Get
            Return ResourceManager.GetString("r631", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r632() As String
        Get
            Return ResourceManager.GetString("r632", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r633() As String
        Get
            Return ResourceManager.GetString("r633", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r634() As String
        Get
            Return ResourceManager.GetString("r634", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r635() As String
        Get
            Return ResourceManager.GetString("r635", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r636() As String
        Get
            Return ResourceManager.GetString("r636", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r637() As String
        Get
            Return ResourceManager.GetString("r637", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r638() As String
        Get
            Return ResourceManager.GetString("r638", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r639() As String
        Get
            Return ResourceManager.GetString("r639", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r640() As String
        Get
            Return ResourceManager.GetString("r640", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r641() As String
        Get
            Return ResourceManager.GetString("r641", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r701() As String
        Get
            Return ResourceManager.GetString("r701", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r702() As String
        Get
            Return ResourceManager.GetString("r702", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r703() As String
        Get
            Return ResourceManager.GetString("r703", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r704() As String
        Get
            Return ResourceManager.GetString("r704", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r705() As String
        Get
            Return ResourceManager.GetString("r705", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r706() As String
        Get
            Return ResourceManager.GetString("r706", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r707() As String
        Get
            Return ResourceManager.GetString("r707", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r709() As String
        Get
            Return ResourceManager.GetString("r709", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r710() As String
        Get
            Return ResourceManager.GetString("r710", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r711() As String
        Get
            Return ResourceManager.GetString("r711", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r712() As String
        Get
            Return ResourceManager.GetString("r712", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r713() As String
        Get
            Return ResourceManager.GetString("r713", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r714() As String
        Get
            Return ResourceManager.GetString("r714", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r715() As String
        Get
            Return ResourceManager.GetString("r715", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r716() As String
        Get
            Return ResourceManager.GetString("r716", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r717() As String
        Get
            Return ResourceManager.GetString("r717", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r718() As String
        Get
            Return ResourceManager.GetString("r718", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r719() As String
        Get
            Return ResourceManager.GetString("r719", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r720() As String
        Get
            Return ResourceManager.GetString("r720", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r721() As String
        Get
            Return ResourceManager.GetString("r721", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r722() As String
        Get
            Return ResourceManager.GetString("r722", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r723() As String
        Get
            Return ResourceManager.GetString("r723", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r724() As String
        Get
            Return ResourceManager.GetString("r724", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r725() As String
        Get
            Return ResourceManager.GetString("r725", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r726() As String
        Get
            Return ResourceManager.GetString("r726", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r727() As String
        Get
            Return ResourceManager.GetString("r727", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r728() As String
        Get
            Return ResourceManager.GetString("r728", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r729() As String
        Get
            Return ResourceManager.GetString("r729", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r730() As String
        Get
            Return ResourceManager.GetString("r730", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r731() As String
        Get
            Return ResourceManager.GetString("r731", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r732() As String
        Get
            Return ResourceManager.GetString("r732", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r733() As String
        Get
            Return ResourceManager.GetString("r733", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r734() As String
        Get
            Return ResourceManager.GetString("r734", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r735() As String
        Get
            Return ResourceManager.GetString("r735", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r736() As String
        Get
            Return ResourceManager.GetString("r736", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r737() As String
        Get
            Return ResourceManager.GetString("r737", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r738() As String
        Get
            Return ResourceManager.GetString("r738", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r739() As String
        Get
            Return ResourceManager.GetString("r739", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r740() As String
        Get
            Return ResourceManager.GetString("r740", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r741() As String
        Get
            Return ResourceManager.GetString("r741", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r801() As String
        Get
            Return ResourceManager.GetString("r801", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r802() As String
        Get
            Return ResourceManager.GetString("r802", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r803() As String
        Get
            Return ResourceManager.GetString("r803", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r804() As String
        Get
            Return ResourceManager.GetString("r804", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r805() As String
        Get
            Return ResourceManager.GetString("r805", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r806() As String
        Get
            Return ResourceManager.GetString("r806", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r807() As String
        Get
            Return ResourceManager.GetString("r807", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r809() As String
        Get
            Return ResourceManager.GetString("r809", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r810() As String
        Get
            Return ResourceManager.GetString("r810", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r811() As String
        Get
            Return ResourceManager.GetString("r811", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r812() As String
        Get
            Return ResourceManager.GetString("r812", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r813() As String
        Get
            Return ResourceManager.GetString("r813", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r814() As String
        Get
            Return ResourceManager.GetString("r814", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r815() As String
        Get
            Return ResourceManager.GetString("r815", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r816() As String
        Get
            Return ResourceManager.GetString("r816", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r817() As String
        Get
            Return ResourceManager.GetString("r817", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r818() As String
        Get
            Return ResourceManager.GetString("r818", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r819() As String
        Get
            Return ResourceManager.GetString("r819", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r820() As String
        Get
            Return ResourceManager.GetString("r820", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r821() As String
        Get
            Return ResourceManager.GetString("r821", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r822() As String
        Get
            Return ResourceManager.GetString("r822", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r823() As String
        Get
            Return ResourceManager.GetString("r823", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r824() As String
        Get
            Return ResourceManager.GetString("r824", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r825() As String
        Get
            Return ResourceManager.GetString("r825", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r826() As String
        Get
            Return ResourceManager.GetString("r826", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r827() As String
        Get
            Return ResourceManager.GetString("r827", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r828() As String
        Get
            Return ResourceManager.GetString("r828", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r829() As String
        Get
            Return ResourceManager.GetString("r829", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r830() As String
        Get
            Return ResourceManager.GetString("r830", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r831() As String
        Get
            Return ResourceManager.GetString("r831", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r832() As String
        Get
            Return ResourceManager.GetString("r832", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r833() As String
        Get
            Return ResourceManager.GetString("r833", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r834() As String
        Get
            Return ResourceManager.GetString("r834", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r835() As String
        Get
            Return ResourceManager.GetString("r835", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r836() As String
        Get
            Return ResourceManager.GetString("r836", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r837() As String
        Get
            Return ResourceManager.GetString("r837", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r838() As String
        Get
            Return ResourceManager.GetString("r838", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r839() As String
        Get
            Return ResourceManager.GetString("r839", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r840() As String
        Get
            Return ResourceManager.GetString("r840", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r841() As String
        Get
            Return ResourceManager.GetString("r841", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r901() As String
        Get
            Return ResourceManager.GetString("r901", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r902() As String
        Get
            Return ResourceManager.GetString("r902", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r903() As String
        Get
            Return ResourceManager.GetString("r903", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r904() As String
        Get
            Return ResourceManager.GetString("r904", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r905() As String
        Get
            Return ResourceManager.GetString("r905", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r906() As String
        Get
            Return ResourceManager.GetString("r906", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r907() As String
        Get
            Return ResourceManager.GetString("r907", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r909() As String
        Get
            Return ResourceManager.GetString("r909", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r910() As String
        Get
            Return ResourceManager.GetString("r910", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r911() As String
        Get
            Return ResourceManager.GetString("r911", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r912() As String
        Get
            Return ResourceManager.GetString("r912", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r913() As String
        Get
            Return ResourceManager.GetString("r913", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r914() As String
        Get
            Return ResourceManager.GetString("r914", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r915() As String
        Get
            Return ResourceManager.GetString("r915", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r916() As String
        Get
            Return ResourceManager.GetString("r916", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r917() As String
        Get
            Return ResourceManager.GetString("r917", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r918() As String
        Get
            Return ResourceManager.GetString("r918", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r919() As String
        Get
            Return ResourceManager.GetString("r919", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r920() As String
        Get
            Return ResourceManager.GetString("r920", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r921() As String
        Get
            Return ResourceManager.GetString("r921", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r922() As String
        Get
            Return ResourceManager.GetString("r922", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r923() As String
        Get
            Return ResourceManager.GetString("r923", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r924() As String
        Get
            Return ResourceManager.GetString("r924", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r925() As String
        Get
            Return ResourceManager.GetString("r925", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r926() As String
        Get
            Return ResourceManager.GetString("r926", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r927() As String
        Get
            Return ResourceManager.GetString("r927", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r928() As String
        Get
            Return ResourceManager.GetString("r928", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r929() As String
        Get
            Return ResourceManager.GetString("r929", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r930() As String
        Get
            Return ResourceManager.GetString("r930", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r931() As String
        Get
            Return ResourceManager.GetString("r931", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r932() As String
        Get
            Return ResourceManager.GetString("r932", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r933() As String
        Get
            Return ResourceManager.GetString("r933", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r934() As String
        Get
            Return ResourceManager.GetString("r934", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r935() As String
        Get
            Return ResourceManager.GetString("r935", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r936() As String
        Get
            Return ResourceManager.GetString("r936", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r937() As String
        Get
            Return ResourceManager.GetString("r937", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r938() As String
        Get
            Return ResourceManager.GetString("r938", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r939() As String
        Get
            Return ResourceManager.GetString("r939", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r940() As String
        Get
            Return ResourceManager.GetString("r940", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property r941() As String
        Get
            Return ResourceManager.GetString("r941", resourceCulture)
        End Get
    End Property
End Class
End Namespace
