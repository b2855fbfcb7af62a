Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("evnelin.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  使用此强类型资源类，为所有资源查找
        '''  重写当前线程的 CurrentUICulture 属性。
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
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property CacheListData() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CacheListData", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property CharacterCodeToggle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CharacterCodeToggle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property CreateFormBlankForm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreateFormBlankForm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property DatasheetView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DatasheetView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property FileSaveAsExcel97_2003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FileSaveAsExcel97_2003", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property FileSaveAsExcelXlsb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FileSaveAsExcelXlsb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property FileSaveAsExcelXlsxMacro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FileSaveAsExcelXlsxMacro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1101", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1102", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1201() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1201", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1202() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1202", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1203() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1203", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1301", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1302() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1302", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1303() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1303", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1504() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1504", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1505() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1505", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1506() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1506", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1801() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1801", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1802() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1802", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1803() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1803", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1804() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1804", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1805() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1805", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1806() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1806", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1807() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1807", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1808() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1808", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1809() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1809", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1810() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1810", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1811() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1811", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1812() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1812", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1813() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1813", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1814() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1814", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1815() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1815", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1816() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1816", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1817() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1817", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1900() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1900", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1902() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1902", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1903() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1903", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1904() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1904", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1910() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1910", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1912() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1912", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1930() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1930", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1931() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1931", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1932() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1932", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1933() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1933", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1934() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1934", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1935() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1935", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1936() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1936", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1937() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1937", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1938() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1938", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1939() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1939", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1940() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1940", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1941() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1941", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1942() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1942", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1943() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1943", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1944() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1944", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1945() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1945", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1946() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1946", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1947() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1947", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1948() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1948", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb1949() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb1949", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2301", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2302() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2302", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2305() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2305", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2306() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2306", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2307() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2307", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2308() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2308", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2309() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2309", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2310() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2310", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb2311() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb2311", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3000() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3000", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3002", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3004", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3005", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3006", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3007", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3008", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3009", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3010", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3011", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3012", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3013", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3014", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3015", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3017", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3018() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3018", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3019() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3019", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3020", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3021", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3022", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb3023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb3023", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4002", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4003", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4004", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4005", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4006", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb4007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb4007", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5000() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5000", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5002", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5003", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5004", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5005", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb5006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb5006", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb6000() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb6000", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb6001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb6001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb6002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb6002", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tb6003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb6003", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1100", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1200() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1200", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1201() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1201", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1202() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1202", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1203() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1203", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1204() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1204", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1205() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1205", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1206() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1206", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1207() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1207", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1208() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1208", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1300() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1300", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1301", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1302() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1302", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property tc1303() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc1303", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
