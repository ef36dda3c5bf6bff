' Lazily builds one ResourceManager tied to the assembly containing this module and reuses it on
' later calls, next to a culture value that callers store with SetCulture and read back unchanged
' with GetCulture.
Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  一个强类型的资源类，用于查找本地化的字符串等。
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ResourceAccessor
    
    ''' <summary>
    ''' Stays Nothing until GetResourceManager first runs, then holds the one instance it returns.
    ''' </summary>
    Private cachedResourceManager As Global.System.Resources.ResourceManager
    
    Private cachedCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  返回此类使用的缓存的 ResourceManager 实例。
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(cachedResourceManager, Nothing) Then
            ' The base name comes from StringTable.GetString, and lookups use the assembly that
            ' contains ResourceAccessor.
            Dim resourceManager As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringTable.GetString(-2089898995), GetType(ResourceAccessor).Assembly)
            cachedResourceManager = resourceManager
        End If
        Return cachedResourceManager
    End Function
    
    Friend Function GetCulture() As Global.System.Globalization.CultureInfo
        ' Returns whatever SetCulture last stored, or Nothing if it was never called, since no
        ' default is applied.
        Return cachedCulture
    End Function
    
    Friend Sub SetCulture(ByVal culture As Global.System.Globalization.CultureInfo)
        ' Any value, including Nothing, is stored as given.
        cachedCulture = culture
    End Sub
End Module
