Option Strict On
Option Explicit On

Namespace ExcelTableMerge.Resources
    
    '''<summary>
    '''  一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ResourceStrings
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Excel表格合并.Resources", GetType(ResourceStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  返回当前线程用于资源查找的区域性。
        '''</summary>
        Friend Function GetCulture() As Global.System.Globalization.CultureInfo
            Return resourceCulture
        End Function
        
        '''<summary>
        '''  使用此强类型资源类，为所有资源查找
        '''  覆盖当前线程的 CurrentUICulture 属性。
        '''</summary>
        Friend Sub SetCulture(ByVal value As Object)
            resourceCulture = CType(value, Global.System.Globalization.CultureInfo)
        End Sub
        
        Friend Function GetFirstBitmap() As System.Drawing.Bitmap
            Dim obj As Object = ResourceManager.GetObject("16", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        Friend Function GetSecondBitmap() As System.Drawing.Bitmap
            Dim obj As Object = ResourceManager.GetObject("32", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        Friend Function GetResourceString() As String
            Return ResourceManager.GetString("contact", resourceCulture)
        End Function
        
        Friend Function GetThirdBitmap() As System.Drawing.Bitmap
            Dim obj As Object = ResourceManager.GetObject("Excel表格合并", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
        
        Friend Function GetFourthBitmap() As System.Drawing.Bitmap
            Dim obj As Object = ResourceManager.GetObject("wecate", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Function
    End Module
End Namespace
