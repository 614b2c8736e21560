Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CalroNia.Modern.Resources", GetType(Resources).Assembly)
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
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Admin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Admin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bible() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bible", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html&gt;
        '''&lt;html&gt;
        '''  &lt;head&gt;
        '''    &lt;title&gt;Bookmarks Page&lt;/title&gt;
        '''  &lt;/head&gt;
        '''  &lt;body&gt;
        '''     &lt;!-- ... Calendar/Clock are resized if the width/Height are resized ... --&gt;
        '''      &lt;h2&gt;Characters&lt;/h2&gt;
        '''    &lt;table&gt;
        '''      &lt;tbody&gt;
        '''        &lt;tr&gt;
        '''          &lt;td style=&quot;height: 80px; width: 80px; background-color: yellow&quot;&gt;
        '''            &lt;h4&gt;0&lt;/h4&gt;
        '''          &lt;/td&gt;
        '''          &lt;td style=&quot;height: 80px; width: 80px; background-color: yellow&quot;&gt;
        '''            &lt;h4&gt;1&lt;/h4&gt;
        '''          &lt;/td&gt;
        '''          &lt;td style=&quot;height: 80px; width: 80px; background-color: yellow&quot;&gt;
        '''            &lt;h4&gt;2&lt;/h4&gt;
        '''          &lt;/td&gt;
        '''          &lt;td style=&quot;he [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property BookmarkHTML() As String
            Get
                Return ResourceManager.GetString("BookmarkHTML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Calculator_alt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calculator alt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Configure_alt_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Configure alt 3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property D_Logo2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("D-Logo2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CalroNia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalroNia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Documents_Library() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Documents Library", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Documents_Library1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Documents Library1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Downloads_Library() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Downloads Library", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Female() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Female", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''&lt;head&gt;
        '''  &lt;meta content=&quot;text/html; charset=utf-8&quot; http-equiv=&quot;Content-Type&quot; /&gt;
        '''  &lt;title&gt;Bible&lt;/title&gt;
        '''&lt;/head&gt;
        '''&lt;body style=&quot;margin: 30px&quot;&gt;
        '''  &lt;form id=&quot;form1&quot;&gt;
        '''
        '''    &lt;iframe width=&quot;800&quot; name=&quot;frame&quot;  id=&quot;frame&quot; height=&quot;800&quot; src=&quot;https://classic.blueletterbible.org/kjv/Jhn/Jhn_1/index.cfm&quot; scrolling=&quot;auto&quot; frameborder=0&gt;
        '''      Use a different browser.
        '''    &lt;/iframe&gt;
        '''
        '''  &lt;/form&gt;
        '''&lt;/body&gt;
        '''&lt;/html&gt;
        '''.
        '''</summary>
        Friend ReadOnly Property FrameHTML() As String
            Get
                Return ResourceManager.GetString("FrameHTML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Full_Screen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Full Screen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Groups() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Groups", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Groups1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Groups1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lines_24px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lines_24px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Male() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Male", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property My_Apps() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("My Apps", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html&gt;
        '''&lt;html xmlns:ng=&quot;http://angularjs.org&quot;&gt;
        '''&lt;head&gt;
        '''
        '''    &lt;meta charset=&quot;utf-8&quot;&gt;
        '''    &lt;meta name=&quot;viewport&quot; content=&quot;width=device-width, initial-scale=1.0&quot;&gt;
        '''    &lt;meta name=&quot;description&quot; content=&quot;AngularJS Directives for Printing&quot;&gt;
        '''    &lt;meta property=&quot;og:type&quot; content=&quot;website&quot;&gt;
        '''    &lt;meta property=&quot;og:title&quot; content=&quot;AngularJS Directives for Printing&quot;&gt;
        '''    &lt;meta property=&quot;og:site_name&quot; content=&quot;AngularJS Directives for Printing&quot;&gt;
        '''    &lt;meta property=&quot;og:description&quot; content=&quot;The page for printing.&quot;&gt;
        '''    &lt;meta property=&quot;og:keywords&quot; content=&quot;AngularJS, Printing, window.print, ng-print&quot;&gt;
        '''&lt;/head&gt;
        '''
        '''&lt;body&gt;
        ''' [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property PageHTML() As String
            Get
                Return ResourceManager.GetString("PageHTML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Letter, tabloid, legal, statement, executive, folio, quarto, A0, A1, A2, A3, A4, A5, A6, A7, A8, A9, A10, B0, B1, B2, B3, B4, B5, B6, B7, B8, B9, B10, C0, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10.
        '''</summary>
        Friend ReadOnly Property PageSizeHTML() As String
            Get
                Return ResourceManager.GetString("PageSizeHTML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Power___Switch_User() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Power - Switch User", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Recent_Items() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Recent Items", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Star() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Star", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html&gt;
        '''&lt;html&gt;
        '''  &lt;head&gt;
        '''    &lt;title&gt;Bible&lt;/title&gt;
        '''    &lt;style&gt;
        '''      .margin{
        '''        height: 2px;
        '''        width: 100%;
        '''        border-bottom: 1px solid;
        '''      }
        '''    &lt;/style&gt;
        '''  &lt;/head&gt;
        '''  &lt;body style=&quot;margin: 30px&quot;&gt;
        '''     &lt;!-- ... Calendar/Clock are resized if the width/Height are resized ... --&gt;
        '''      &lt;h2&gt;Characters&lt;/h2&gt;
        '''    &lt;table id = &quot;tbl1&quot; name = &quot;tbl1&quot;&gt;
        '''      &lt;tr&gt;
        '''        &lt;th rowspan=&quot;2&quot; style=&quot;border-left: 1px solid; border-top: 1px solid;border-bottom: 1px solid;background-color: antiquewhite&quot;&gt;
        '''          &lt;h6&gt;KJV-1611&lt;/h6&gt;
        '''        &lt;/th&gt;
        '''        &lt;th seperator=&quot;&quot; style=&quot;border-top: 1px s [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property TopHTML() As String
            Get
                Return ResourceManager.GetString("TopHTML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property User_Accounts_alt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("User Accounts alt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property User_Accounts_alt1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("User Accounts alt1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
