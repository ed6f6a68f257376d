Option Compare Text
Option Strict On
Option Explicit On

<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
Friend Class ResourceStrings

    Private Shared _cachedResources As Global.System.Resources.ResourceManager

    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property Resources() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_cachedResources, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ObtaTor.res", GetType(ResourceStrings).Assembly)
                _cachedResources = temp
            End If
            Return _cachedResources
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property TextR1() As String
        Get
            Return Resources.GetString("R1", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR10() As String
        Get
            Return Resources.GetString("R10", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR100() As String
        Get
            Return Resources.GetString("R100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1000() As String
        Get
            Return Resources.GetString("R1000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR11() As String
        Get
            Return Resources.GetString("R11", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR12() As String
        Get
            Return Resources.GetString("R12", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR13() As String
        Get
            Return Resources.GetString("R13", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1300() As String
        Get
            Return Resources.GetString("R1300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1302() As String
        Get
            Return Resources.GetString("R1302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1303() As String
        Get
            Return Resources.GetString("R1303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1304() As String
        Get
            Return Resources.GetString("R1304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1305() As String
        Get
            Return Resources.GetString("R1305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1306() As String
        Get
            Return Resources.GetString("R1306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1307() As String
        Get
            Return Resources.GetString("R1307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1308() As String
        Get
            Return Resources.GetString("R1308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1309() As String
        Get
            Return Resources.GetString("R1309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1310() As String
        Get
            Return Resources.GetString("R1310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1311() As String
        Get
            Return Resources.GetString("R1311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1312() As String
        Get
            Return Resources.GetString("R1312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1313() As String
        Get
            Return Resources.GetString("R1313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1314() As String
        Get
            Return Resources.GetString("R1314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1315() As String
        Get
            Return Resources.GetString("R1315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1316() As String
        Get
            Return Resources.GetString("R1316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1317() As String
        Get
            Return Resources.GetString("R1317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1318() As String
        Get
            Return Resources.GetString("R1318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1319() As String
        Get
            Return Resources.GetString("R1319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1320() As String
        Get
            Return Resources.GetString("R1320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1321() As String
        Get
            Return Resources.GetString("R1321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1322() As String
        Get
            Return Resources.GetString("R1322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1323() As String
        Get
            Return Resources.GetString("R1323", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1324() As String
        Get
            Return Resources.GetString("R1324", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1325() As String
        Get
            Return Resources.GetString("R1325", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1326() As String
        Get
            Return Resources.GetString("R1326", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1327() As String
        Get
            Return Resources.GetString("R1327", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1328() As String
        Get
            Return Resources.GetString("R1328", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1329() As String
        Get
            Return Resources.GetString("R1329", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1330() As String
        Get
            Return Resources.GetString("R1330", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1331() As String
        Get
            Return Resources.GetString("R1331", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1332() As String
        Get
            Return Resources.GetString("R1332", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1333() As String
        Get
            Return Resources.GetString("R1333", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1334() As String
        Get
            Return Resources.GetString("R1334", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1335() As String
        Get
            Return Resources.GetString("R1335", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1336() As String
        Get
            Return Resources.GetString("R1336", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1337() As String
        Get
            Return Resources.GetString("R1337", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1338() As String
        Get
            Return Resources.GetString("R1338", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1339() As String
        Get
            Return Resources.GetString("R1339", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1340() As String
        Get
            Return Resources.GetString("R1340", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1341() As String
        Get
            Return Resources.GetString("R1341", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1342() As String
        Get
            Return Resources.GetString("R1342", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1343() As String
        Get
            Return Resources.GetString("R1343", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1344() As String
        Get
            Return Resources.GetString("R1344", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1345() As String
        Get
            Return Resources.GetString("R1345", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1346() As String
        Get
            Return Resources.GetString("R1346", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1347() As String
        Get
            Return Resources.GetString("R1347", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1348() As String
        Get
            Return Resources.GetString("R1348", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1349() As String
        Get
            Return Resources.GetString("R1349", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1350() As String
        Get
            Return Resources.GetString("R1350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1351() As String
        Get
            Return Resources.GetString("R1351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1352() As String
        Get
            Return Resources.GetString("R1352", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1353() As String
        Get
            Return Resources.GetString("R1353", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1354() As String
        Get
            Return Resources.GetString("R1354", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1355() As String
        Get
            Return Resources.GetString("R1355", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1356() As String
        Get
            Return Resources.GetString("R1356", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1357() As String
        Get
            Return Resources.GetString("R1357", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1358() As String
        Get
            Return Resources.GetString("R1358", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1359() As String
        Get
            Return Resources.GetString("R1359", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1360() As String
        Get
            Return Resources.GetString("R1360", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1361() As String
        Get
            Return Resources.GetString("R1361", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1362() As String
        Get
            Return Resources.GetString("R1362", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1363() As String
        Get
            Return Resources.GetString("R1363", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1364() As String
        Get
            Return Resources.GetString("R1364", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1365() As String
        Get
            Return Resources.GetString("R1365", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1366() As String
        Get
            Return Resources.GetString("R1366", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1367() As String
        Get
            Return Resources.GetString("R1367", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1368() As String
        Get
            Return Resources.GetString("R1368", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1369() As String
        Get
            Return Resources.GetString("R1369", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1370() As String
        Get
            Return Resources.GetString("R1370", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1371() As String
        Get
            Return Resources.GetString("R1371", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1372() As String
        Get
            Return Resources.GetString("R1372", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1373() As String
        Get
            Return Resources.GetString("R1373", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1374() As String
        Get
            Return Resources.GetString("R1374", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1375() As String
        Get
            Return Resources.GetString("R1375", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1376() As String
        Get
            Return Resources.GetString("R1376", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR1377() As String
        Get
            Return Resources.GetString("R1377", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR14() As String
        Get
            Return Resources.GetString("R14", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR15() As String
        Get
            Return Resources.GetString("R15", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR16() As String
        Get
            Return Resources.GetString("R16", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR17() As String
        Get
            Return Resources.GetString("R17", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR18() As String
        Get
            Return Resources.GetString("R18", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2() As String
        Get
            Return Resources.GetString("R2", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20() As String
        Get
            Return Resources.GetString("R20", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20401() As String
        Get
            Return Resources.GetString("R20401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20402() As String
        Get
            Return Resources.GetString("R20402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20403() As String
        Get
            Return Resources.GetString("R20403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20404() As String
        Get
            Return Resources.GetString("R20404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20405() As String
        Get
            Return Resources.GetString("R20405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20406() As String
        Get
            Return Resources.GetString("R20406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20407() As String
        Get
            Return Resources.GetString("R20407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20408() As String
        Get
            Return Resources.GetString("R20408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20409() As String
        Get
            Return Resources.GetString("R20409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20410() As String
        Get
            Return Resources.GetString("R20410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20411() As String
        Get
            Return Resources.GetString("R20411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20412() As String
        Get
            Return Resources.GetString("R20412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20501() As String
        Get
            Return Resources.GetString("R20501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20502() As String
        Get
            Return Resources.GetString("R20502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20503() As String
        Get
            Return Resources.GetString("R20503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20504() As String
        Get
            Return Resources.GetString("R20504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20505() As String
        Get
            Return Resources.GetString("R20505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20506() As String
        Get
            Return Resources.GetString("R20506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20507() As String
        Get
            Return Resources.GetString("R20507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20508() As String
        Get
            Return Resources.GetString("R20508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20509() As String
        Get
            Return Resources.GetString("R20509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20510() As String
        Get
            Return Resources.GetString("R20510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR20511() As String
        Get
            Return Resources.GetString("R20511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21() As String
        Get
            Return Resources.GetString("R21", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2101() As String
        Get
            Return Resources.GetString("R2101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2102() As String
        Get
            Return Resources.GetString("R2102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2103() As String
        Get
            Return Resources.GetString("R2103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2104() As String
        Get
            Return Resources.GetString("R2104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2105() As String
        Get
            Return Resources.GetString("R2105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2106() As String
        Get
            Return Resources.GetString("R2106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2107() As String
        Get
            Return Resources.GetString("R2107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2108() As String
        Get
            Return Resources.GetString("R2108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2109() As String
        Get
            Return Resources.GetString("R2109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2110() As String
        Get
            Return Resources.GetString("R2110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21100() As String
        Get
            Return Resources.GetString("R21100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21101() As String
        Get
            Return Resources.GetString("R21101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21102() As String
        Get
            Return Resources.GetString("R21102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21103() As String
        Get
            Return Resources.GetString("R21103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21104() As String
        Get
            Return Resources.GetString("R21104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21105() As String
        Get
            Return Resources.GetString("R21105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21106() As String
        Get
            Return Resources.GetString("R21106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21107() As String
        Get
            Return Resources.GetString("R21107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21108() As String
        Get
            Return Resources.GetString("R21108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2111() As String
        Get
            Return Resources.GetString("R2111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21113() As String
        Get
            Return Resources.GetString("R21113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21114() As String
        Get
            Return Resources.GetString("R21114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21115() As String
        Get
            Return Resources.GetString("R21115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21116() As String
        Get
            Return Resources.GetString("R21116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21117() As String
        Get
            Return Resources.GetString("R21117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21118() As String
        Get
            Return Resources.GetString("R21118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21119() As String
        Get
            Return Resources.GetString("R21119", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2112() As String
        Get
            Return Resources.GetString("R2112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2113() As String
        Get
            Return Resources.GetString("R2113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2114() As String
        Get
            Return Resources.GetString("R2114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2115() As String
        Get
            Return Resources.GetString("R2115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2116() As String
        Get
            Return Resources.GetString("R2116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2117() As String
        Get
            Return Resources.GetString("R2117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2118() As String
        Get
            Return Resources.GetString("R2118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2119() As String
        Get
            Return Resources.GetString("R2119", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2120() As String
        Get
            Return Resources.GetString("R2120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2121() As String
        Get
            Return Resources.GetString("R2121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2122() As String
        Get
            Return Resources.GetString("R2122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2123() As String
        Get
            Return Resources.GetString("R2123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2124() As String
        Get
            Return Resources.GetString("R2124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2125() As String
        Get
            Return Resources.GetString("R2125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2126() As String
        Get
            Return Resources.GetString("R2126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2127() As String
        Get
            Return Resources.GetString("R2127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2128() As String
        Get
            Return Resources.GetString("R2128", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2129() As String
        Get
            Return Resources.GetString("R2129", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2130() As String
        Get
            Return Resources.GetString("R2130", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21300() As String
        Get
            Return Resources.GetString("R21300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21301() As String
        Get
            Return Resources.GetString("R21301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21302() As String
        Get
            Return Resources.GetString("R21302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21303() As String
        Get
            Return Resources.GetString("R21303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21304() As String
        Get
            Return Resources.GetString("R21304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21305() As String
        Get
            Return Resources.GetString("R21305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21306() As String
        Get
            Return Resources.GetString("R21306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21307() As String
        Get
            Return Resources.GetString("R21307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21308() As String
        Get
            Return Resources.GetString("R21308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21309() As String
        Get
            Return Resources.GetString("R21309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2131() As String
        Get
            Return Resources.GetString("R2131", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21310() As String
        Get
            Return Resources.GetString("R21310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21311() As String
        Get
            Return Resources.GetString("R21311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21312() As String
        Get
            Return Resources.GetString("R21312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21313() As String
        Get
            Return Resources.GetString("R21313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21314() As String
        Get
            Return Resources.GetString("R21314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21315() As String
        Get
            Return Resources.GetString("R21315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21316() As String
        Get
            Return Resources.GetString("R21316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21317() As String
        Get
            Return Resources.GetString("R21317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21318() As String
        Get
            Return Resources.GetString("R21318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21319() As String
        Get
            Return Resources.GetString("R21319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR2132() As String
        Get
            Return Resources.GetString("R2132", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21320() As String
        Get
            Return Resources.GetString("R21320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21321() As String
        Get
            Return Resources.GetString("R21321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21322() As String
        Get
            Return Resources.GetString("R21322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21323() As String
        Get
            Return Resources.GetString("R21323", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21400() As String
        Get
            Return Resources.GetString("R21400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21401() As String
        Get
            Return Resources.GetString("R21401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21402() As String
        Get
            Return Resources.GetString("R21402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21403() As String
        Get
            Return Resources.GetString("R21403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21404() As String
        Get
            Return Resources.GetString("R21404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21405() As String
        Get
            Return Resources.GetString("R21405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21406() As String
        Get
            Return Resources.GetString("R21406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21407() As String
        Get
            Return Resources.GetString("R21407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21410() As String
        Get
            Return Resources.GetString("R21410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21411() As String
        Get
            Return Resources.GetString("R21411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21412() As String
        Get
            Return Resources.GetString("R21412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21413() As String
        Get
            Return Resources.GetString("R21413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21414() As String
        Get
            Return Resources.GetString("R21414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21415() As String
        Get
            Return Resources.GetString("R21415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21416() As String
        Get
            Return Resources.GetString("R21416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21417() As String
        Get
            Return Resources.GetString("R21417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21418() As String
        Get
            Return Resources.GetString("R21418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21419() As String
        Get
            Return Resources.GetString("R21419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21420() As String
        Get
            Return Resources.GetString("R21420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21421() As String
        Get
            Return Resources.GetString("R21421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21422() As String
        Get
            Return Resources.GetString("R21422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21423() As String
        Get
            Return Resources.GetString("R21423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21424() As String
        Get
            Return Resources.GetString("R21424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21425() As String
        Get
            Return Resources.GetString("R21425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21426() As String
        Get
            Return Resources.GetString("R21426", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21427() As String
        Get
            Return Resources.GetString("R21427", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21428() As String
        Get
            Return Resources.GetString("R21428", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21429() As String
        Get
            Return Resources.GetString("R21429", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21430() As String
        Get
            Return Resources.GetString("R21430", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21431() As String
        Get
            Return Resources.GetString("R21431", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21432() As String
        Get
            Return Resources.GetString("R21432", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21433() As String
        Get
            Return Resources.GetString("R21433", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21434() As String
        Get
            Return Resources.GetString("R21434", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21435() As String
        Get
            Return Resources.GetString("R21435", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21436() As String
        Get
            Return Resources.GetString("R21436", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21437() As String
        Get
            Return Resources.GetString("R21437", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21438() As String
        Get
            Return Resources.GetString("R21438", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21439() As String
        Get
            Return Resources.GetString("R21439", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21440() As String
        Get
            Return Resources.GetString("R21440", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21441() As String
        Get
            Return Resources.GetString("R21441", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21442() As String
        Get
            Return Resources.GetString("R21442", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21443() As String
        Get
            Return Resources.GetString("R21443", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21444() As String
        Get
            Return Resources.GetString("R21444", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21445() As String
        Get
            Return Resources.GetString("R21445", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21446() As String
        Get
            Return Resources.GetString("R21446", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21447() As String
        Get
            Return Resources.GetString("R21447", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21448() As String
        Get
            Return Resources.GetString("R21448", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21449() As String
        Get
            Return Resources.GetString("R21449", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21450() As String
        Get
            Return Resources.GetString("R21450", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21451() As String
        Get
            Return Resources.GetString("R21451", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21452() As String
        Get
            Return Resources.GetString("R21452", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21453() As String
        Get
            Return Resources.GetString("R21453", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21454() As String
        Get
            Return Resources.GetString("R21454", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21455() As String
        Get
            Return Resources.GetString("R21455", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21456() As String
        Get
            Return Resources.GetString("R21456", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21457() As String
        Get
            Return Resources.GetString("R21457", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21458() As String
        Get
            Return Resources.GetString("R21458", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21459() As String
        Get
            Return Resources.GetString("R21459", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21460() As String
        Get
            Return Resources.GetString("R21460", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21461() As String
        Get
            Return Resources.GetString("R21461", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21462() As String
        Get
            Return Resources.GetString("R21462", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21463() As String
        Get
            Return Resources.GetString("R21463", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21464() As String
        Get
            Return Resources.GetString("R21464", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21465() As String
        Get
            Return Resources.GetString("R21465", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21466() As String
        Get
            Return Resources.GetString("R21466", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21467() As String
        Get
            Return Resources.GetString("R21467", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21468() As String
        Get
            Return Resources.GetString("R21468", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21469() As String
        Get
            Return Resources.GetString("R21469", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21470() As String
        Get
            Return Resources.GetString("R21470", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21471() As String
        Get
            Return Resources.GetString("R21471", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21472() As String
        Get
            Return Resources.GetString("R21472", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21473() As String
        Get
            Return Resources.GetString("R21473", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21474() As String
        Get
            Return Resources.GetString("R21474", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21475() As String
        Get
            Return Resources.GetString("R21475", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21476() As String
        Get
            Return Resources.GetString("R21476", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21477() As String
        Get
            Return Resources.GetString("R21477", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21478() As String
        Get
            Return Resources.GetString("R21478", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21479() As String
        Get
            Return Resources.GetString("R21479", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21480() As String
        Get
            Return Resources.GetString("R21480", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21481() As String
        Get
            Return Resources.GetString("R21481", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21482() As String
        Get
            Return Resources.GetString("R21482", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21483() As String
        Get
            Return Resources.GetString("R21483", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21484() As String
        Get
            Return Resources.GetString("R21484", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21485() As String
        Get
            Return Resources.GetString("R21485", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21486() As String
        Get
            Return Resources.GetString("R21486", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21487() As String
        Get
            Return Resources.GetString("R21487", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21488() As String
        Get
            Return Resources.GetString("R21488", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21489() As String
        Get
            Return Resources.GetString("R21489", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21490() As String
        Get
            Return Resources.GetString("R21490", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21491() As String
        Get
            Return Resources.GetString("R21491", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21492() As String
        Get
            Return Resources.GetString("R21492", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21493() As String
        Get
            Return Resources.GetString("R21493", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21494() As String
        Get
            Return Resources.GetString("R21494", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21495() As String
        Get
            Return Resources.GetString("R21495", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21496() As String
        Get
            Return Resources.GetString("R21496", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21497() As String
        Get
            Return Resources.GetString("R21497", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21498() As String
        Get
            Return Resources.GetString("R21498", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21499() As String
        Get
            Return Resources.GetString("R21499", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21600() As String
        Get
            Return Resources.GetString("R21600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21601() As String
        Get
            Return Resources.GetString("R21601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21602() As String
        Get
            Return Resources.GetString("R21602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21603() As String
        Get
            Return Resources.GetString("R21603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21604() As String
        Get
            Return Resources.GetString("R21604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21605() As String
        Get
            Return Resources.GetString("R21605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21606() As String
        Get
            Return Resources.GetString("R21606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21607() As String
        Get
            Return Resources.GetString("R21607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21608() As String
        Get
            Return Resources.GetString("R21608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21609() As String
        Get
            Return Resources.GetString("R21609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21610() As String
        Get
            Return Resources.GetString("R21610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21616() As String
        Get
            Return Resources.GetString("R21616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21617() As String
        Get
            Return Resources.GetString("R21617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21618() As String
        Get
            Return Resources.GetString("R21618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21619() As String
        Get
            Return Resources.GetString("R21619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21620() As String
        Get
            Return Resources.GetString("R21620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21621() As String
        Get
            Return Resources.GetString("R21621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21622() As String
        Get
            Return Resources.GetString("R21622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21623() As String
        Get
            Return Resources.GetString("R21623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21624() As String
        Get
            Return Resources.GetString("R21624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21625() As String
        Get
            Return Resources.GetString("R21625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21626() As String
        Get
            Return Resources.GetString("R21626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21627() As String
        Get
            Return Resources.GetString("R21627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21628() As String
        Get
            Return Resources.GetString("R21628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21629() As String
        Get
            Return Resources.GetString("R21629", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21630() As String
        Get
            Return Resources.GetString("R21630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21631() As String
        Get
            Return Resources.GetString("R21631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21632() As String
        Get
            Return Resources.GetString("R21632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21633() As String
        Get
            Return Resources.GetString("R21633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21634() As String
        Get
            Return Resources.GetString("R21634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21635() As String
        Get
            Return Resources.GetString("R21635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21636() As String
        Get
            Return Resources.GetString("R21636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21637() As String
        Get
            Return Resources.GetString("R21637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21638() As String
        Get
            Return Resources.GetString("R21638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21639() As String
        Get
            Return Resources.GetString("R21639", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21640() As String
        Get
            Return Resources.GetString("R21640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21641() As String
        Get
            Return Resources.GetString("R21641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21642() As String
        Get
            Return Resources.GetString("R21642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21643() As String
        Get
            Return Resources.GetString("R21643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21644() As String
        Get
            Return Resources.GetString("R21644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21645() As String
        Get
            Return Resources.GetString("R21645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21646() As String
        Get
            Return Resources.GetString("R21646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21647() As String
        Get
            Return Resources.GetString("R21647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21648() As String
        Get
            Return Resources.GetString("R21648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21649() As String
        Get
            Return Resources.GetString("R21649", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21650() As String
        Get
            Return Resources.GetString("R21650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR21651() As String
        Get
            Return Resources.GetString("R21651", _resourceCulture)
        End Get
    End Property

End Class
