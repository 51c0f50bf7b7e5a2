Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>Accessories</string>
  <string>Alto/Tenor/Baritone Horns</string>
  <string>Bassoons</string>
  <string>Brass Accessories</string>
  <string>Cable</string>
  <string>Cellos</string>
  <string>Clarinets/Basset horns</string>
  <string>Euphoniums/Baritones/Tenor Horns</string>
  <string>Flutes/Piccolos</string>
  <string>French horns</string>
  <string>Guitar Accessories</string>
  <string>Keyboard Accessories</string>
  <string>Lighting</string>
  <string>Merch</string>
  <string>Metronomes</string>
  <string>Misc</string>
  <string>Music Stands</string>
  <string>Musical Keyboards</string>
  <string>Oboes</string>
  <string>Oboes/English Horns</string>
  <string>Pianica</string>
  <string>Saxophones</string>
  <string>String Accessories</string>
  <string>Trombones</string>
  <string>Trumpets/Cornets/Flugelhorns</string>
  <string>Tubas/Sousaphones</string>
  <string>Violas</string>
  <string>Violins</string>
  <string>Woodwind Accessories</string>
</ArrayOfString>")>  _
        Public Property GeneralCategories() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GeneralCategories"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GeneralCategories") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>1000 New</string>
  <string>1500 Open Box</string>
  <string>2000 Certified - Refurbished</string>
  <string>2000 Manufacturer refurbished</string>
  <string>2500 Seller refurbished</string>
  <string>3000 Used</string>
  <string>7000 For parts or not working</string>
</ArrayOfString>")>  _
        Public Property eBayConditions() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("eBayConditions"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("eBayConditions") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>Woodwind Parts and Accessories~47097</string>
  <string>Baritones~179014</string>
  <string>Bassoons~16227</string>
  <string>Brass Parts &amp; Accessories~41398</string>
  <string>Clarinets~47096</string>
  <string>Baritones~159943</string>
  <string>Flutes~10183</string>
  <string>French Horns~16215</string>
  <string>Oboes~112678</string>
  <string>Saxophones~16231</string>
  <string>Trombones~16216</string>
  <string>Trumpets~16214</string>
  <string>Tubas~179015</string>
</ArrayOfString>")>  _
        Public Property eBayCategories() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("eBayCategories"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("eBayCategories") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>Other Items~4578835017</string>
  <string>Bassoons~13737982</string>
  <string>Brass Mouthpieces and Accessories~4578832017</string>
  <string>Clarinets~13737977</string>
  <string>Euphonia~13737979</string>
  <string>Flutes~13737976</string>
  <string>French Horns~13737980</string>
  <string>Oboes~13737981</string>
  <string>Saxophones~13737973</string>
  <string>Trombones~13737975</string>
  <string>Trumpets, Cornets, Flugelhorns~13737974</string>
  <string>Tubas~13737978</string>
  <string>Woodwind Mouthpieces and Accessories~4578833017</string>
</ArrayOfString>")>  _
        Public Property eBayStoreCategories() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("eBayStoreCategories"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("eBayStoreCategories") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>A Clarinets</string>
  <string>Alto Clarinets / Basset Horns</string>
  <string>Alto Horns</string>
  <string>Alto Saxophones</string>
  <string>Baritone Horns</string>
  <string>Baritone Saxophones</string>
  <string>Bass Clarinets</string>
  <string>Bass Trombones</string>
  <string>Bassoons</string>
  <string>Bb Clarinets</string>
  <string>Bb Trumpets</string>
  <string>C Flutes</string>
  <string>C Trumpets</string>
  <string>Contra Alto / Bass Clarinets</string>
  <string>Cornets</string>
  <string>Double French Horns</string>
  <string>Double Horns</string>
  <string>Drums</string>
  <string>Eb Clarinets</string>
  <string>English Horns</string>
  <string>Euphoniums</string>
  <string>Flugelhorns</string>
  <string>Harmony Flutes</string>
  <string>Harmony Trumpets</string>
  <string>Marching Brass</string>
  <string>Oboes</string>
  <string>Piccolos</string>
  <string>Sarrusophones</string>
  <string>Single French Horns</string>
  <string>Soprano Saxophones</string>
  <string>Sousaphones</string>
  <string>Tenor Horns</string>
  <string>Tenor Saxophones</string>
  <string>Tenor Trombones</string>
  <string>Triple French Horns</string>
  <string>Tubas</string>
  <string>Violins</string>
</ArrayOfString>")>  _
        Public Property WebsiteCategories() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("WebsiteCategories"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("WebsiteCategories") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>Band and Orchestra - Woodwind Accessories</string>
  <string>Band and Orchestra - Baritone</string>
  <string>Band and Orchestra - Bassoons</string>
  <string>Band and Orchestra - Brass Accessories</string>
  <string>Band and Orchestra - Clarinets</string>
  <string>Band and Orchestra - Flutes</string>
  <string>Band and Orchestra - French Horns</string>
  <string>Band and Orchestra - Oboes</string>
  <string>Band and Orchestra - Saxophones</string>
  <string>Band and Orchestra - Trombones</string>
  <string>Band and Orchestra - Trumpets</string>
  <string>Band and Orchestra - Tubas</string>
</ArrayOfString>")>  _
        Public Property ReverbCategories() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ReverbCategories"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ReverbCategories") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>Small1500~90629354021</string>
  <string>Small3000~90629378021</string>
  <string>Small5000~90629388021</string>
  <string>Small10000~90629407021</string>
  <string>Medium1500~90629414021</string>
  <string>Medium3000~90629424021</string>
  <string>Medium5000~90629430021</string>
  <string>Medium10000~248823074021</string>
  <string>Large1500~90629524021</string>
  <string>Large3000~90629533021</string>
  <string>Large5000~90629544021</string>
  <string>Large10000~90629502021</string>
  <string>Huge1500~90629565021</string>
  <string>Huge3000~90629571021</string>
  <string>Huge5000~90629577021</string>
  <string>Huge10000~90629589021</string>
  <string>Gigantic1500~90629599021</string>
  <string>Gigantic3000~90629611021</string>
  <string>Gigantic5000~90629619021</string>
  <string>Gigantic10000~90629623021</string>
</ArrayOfString>")>  _
        Public Property eBayShippingPolicies() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("eBayShippingPolicies"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("eBayShippingPolicies") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>
<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">
  <string>2836~Woodwind Accessories</string>
  <string>2851~Euphoniums</string>
  <string>2849~Bassoons</string>
  <string>2852~Brass Accessories</string>
  <string>2846~Clarinets</string>
  <string>2845~Flutes</string>
  <string>2842~French Horns</string>
  <string>2847~Oboes</string>
  <string>2848~Saxophones</string>
  <string>2843~Trombones</string>
  <string>2841~Trumpets</string>
  <string>2844~Tubas</string>
</ArrayOfString>")>  _
        Public Property ReverbShippingPolicies() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ReverbShippingPolicies"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ReverbShippingPolicies") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Templates")>  _
        Public Property TemplateDirectory() As String
            Get
                Return CType(Me("TemplateDirectory"),String)
            End Get
            Set
                Me("TemplateDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RawItems")>  _
        Public Property RawItemDirectory() As String
            Get
                Return CType(Me("RawItemDirectory"),String)
            End Get
            Set
                Me("RawItemDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Prices")>  _
        Public Property PricesDirectory() As String
            Get
                Return CType(Me("PricesDirectory"),String)
            End Get
            Set
                Me("PricesDirectory") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Ebay_Helper_Mark_II.My.MySettings
            Get
                Return Global.Ebay_Helper_Mark_II.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
