Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("en")>
        Public Property lang() As String
            Get
                Return CType(Me("lang"), String)
            End Get
            Set(ByVal value As String)
                Me("lang") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property key() As String
            Get
                Return CType(Me("key"), String)
            End Get
            Set(ByVal value As String)
                Me("key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property dformat() As String
            Get
                Return CType(Me("dformat"), String)
            End Get
            Set(ByVal value As String)
                Me("dformat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property jformat() As String
            Get
                Return CType(Me("jformat"), String)
            End Get
            Set(ByVal value As String)
                Me("jformat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property out_path() As String
            Get
                Return CType(Me("out_path"), String)
            End Get
            Set(ByVal value As String)
                Me("out_path") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property last_module() As String
            Get
                Return CType(Me("last_module"), String)
            End Get
            Set(ByVal value As String)
                Me("last_module") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property files() As Integer
            Get
                Return CType(Me("files"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("files") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property play_sound() As String
            Get
                Return CType(Me("play_sound"), String)
            End Get
            Set(ByVal value As String)
                Me("play_sound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property dpath() As String
            Get
                Return CType(Me("dpath"), String)
            End Get
            Set(ByVal value As String)
                Me("dpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property tpath() As String
            Get
                Return CType(Me("tpath"), String)
            End Get
            Set(ByVal value As String)
                Me("tpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property hpath() As String
            Get
                Return CType(Me("hpath"), String)
            End Get
            Set(ByVal value As String)
                Me("hpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property jpath() As String
            Get
                Return CType(Me("jpath"), String)
            End Get
            Set(ByVal value As String)
                Me("jpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("110")>
        Public Property resolution() As Integer
            Get
                Return CType(Me("resolution"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("resolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property rotate() As Integer
            Get
                Return CType(Me("rotate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("rotate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property direction() As String
            Get
                Return CType(Me("direction"), String)
            End Get
            Set(ByVal value As String)
                Me("direction") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property color() As String
            Get
                Return CType(Me("color"), String)
            End Get
            Set(ByVal value As String)
                Me("color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property use_header() As Boolean
            Get
                Return CType(Me("use_header"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("use_header") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property use_footer() As Boolean
            Get
                Return CType(Me("use_footer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("use_footer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property header_text() As String
            Get
                Return CType(Me("header_text"), String)
            End Get
            Set(ByVal value As String)
                Me("header_text") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>
        Public Property header_fn() As String
            Get
                Return CType(Me("header_fn"), String)
            End Get
            Set(ByVal value As String)
                Me("header_fn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("12")>
        Public Property header_fs() As Integer
            Get
                Return CType(Me("header_fs"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("header_fs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property header_bold() As Boolean
            Get
                Return CType(Me("header_bold"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("header_bold") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property header_italic() As Boolean
            Get
                Return CType(Me("header_italic"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("header_italic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property header_under() As Boolean
            Get
                Return CType(Me("header_under"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("header_under") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C")>
        Public Property header_pos() As String
            Get
                Return CType(Me("header_pos"), String)
            End Get
            Set(ByVal value As String)
                Me("header_pos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16777216")>
        Public Property header_color() As Integer
            Get
                Return CType(Me("header_color"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("header_color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property header_trans() As Integer
            Get
                Return CType(Me("header_trans"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("header_trans") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property footer_text() As String
            Get
                Return CType(Me("footer_text"), String)
            End Get
            Set(ByVal value As String)
                Me("footer_text") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>
        Public Property footer_fn() As String
            Get
                Return CType(Me("footer_fn"), String)
            End Get
            Set(ByVal value As String)
                Me("footer_fn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("12")>
        Public Property footer_fs() As Integer
            Get
                Return CType(Me("footer_fs"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("footer_fs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property footer_bold() As Boolean
            Get
                Return CType(Me("footer_bold"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("footer_bold") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property footer_italic() As Boolean
            Get
                Return CType(Me("footer_italic"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("footer_italic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property footer_under() As Boolean
            Get
                Return CType(Me("footer_under"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("footer_under") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C")>
        Public Property footer_pos() As String
            Get
                Return CType(Me("footer_pos"), String)
            End Get
            Set(ByVal value As String)
                Me("footer_pos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16777216")>
        Public Property footer_color() As Integer
            Get
                Return CType(Me("footer_color"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("footer_color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property footer_trans() As Integer
            Get
                Return CType(Me("footer_trans"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("footer_trans") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x/help")>
        Public Property u_help() As String
            Get
                Return CType(Me("u_help"), String)
            End Get
            Set(ByVal value As String)
                Me("u_help") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-to-x/help")>
        Public Property u_help_de() As String
            Get
                Return CType(Me("u_help_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_help_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-to-x/help")>
        Public Property u_help_fr() As String
            Get
                Return CType(Me("u_help_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_help_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x/help")>
        Public Property u_help_sc() As String
            Get
                Return CType(Me("u_help_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_help_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x/help")>
        Public Property u_help_tc() As String
            Get
                Return CType(Me("u_help_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_help_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x/cli")>
        Public Property u_cli() As String
            Get
                Return CType(Me("u_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("u_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-to-x/cli")>
        Public Property u_cli_de() As String
            Get
                Return CType(Me("u_cli_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_cli_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-to-x/cli")>
        Public Property u_cli_fr() As String
            Get
                Return CType(Me("u_cli_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_cli_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x/cli")>
        Public Property u_cli_sc() As String
            Get
                Return CType(Me("u_cli_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_cli_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x/cli")>
        Public Property u_cli_tc() As String
            Get
                Return CType(Me("u_cli_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_cli_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x/recommend")>
        Public Property u_recommend() As String
            Get
                Return CType(Me("u_recommend"), String)
            End Get
            Set(ByVal value As String)
                Me("u_recommend") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-to-x/recommend")>
        Public Property u_recommend_de() As String
            Get
                Return CType(Me("u_recommend_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_recommend_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-to-x/recommend")>
        Public Property u_recommend_fr() As String
            Get
                Return CType(Me("u_recommend_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_recommend_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x/recommend")>
        Public Property u_recommend_sc() As String
            Get
                Return CType(Me("u_recommend_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_recommend_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x/recommend")>
        Public Property u_recommend_tc() As String
            Get
                Return CType(Me("u_recommend_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_recommend_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/support")>
        Public Property u_support() As String
            Get
                Return CType(Me("u_support"), String)
            End Get
            Set(ByVal value As String)
                Me("u_support") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/support")>
        Public Property u_support_de() As String
            Get
                Return CType(Me("u_support_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_support_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/support")>
        Public Property u_support_fr() As String
            Get
                Return CType(Me("u_support_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_support_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/support")>
        Public Property u_support_sc() As String
            Get
                Return CType(Me("u_support_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_support_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/support")>
        Public Property u_support_tc() As String
            Get
                Return CType(Me("u_support_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_support_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x")>
        Public Property u_home() As String
            Get
                Return CType(Me("u_home"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-to-x")>
        Public Property u_home_de() As String
            Get
                Return CType(Me("u_home_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-to-x")>
        Public Property u_home_fr() As String
            Get
                Return CType(Me("u_home_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x")>
        Public Property u_home_sc() As String
            Get
                Return CType(Me("u_home_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x")>
        Public Property u_home_tc() As String
            Get
                Return CType(Me("u_home_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-helper")>
        Public Property u_solution() As String
            Get
                Return CType(Me("u_solution"), String)
            End Get
            Set(ByVal value As String)
                Me("u_solution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-helper")>
        Public Property u_solution_de() As String
            Get
                Return CType(Me("u_solution_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_solution_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-helper")>
        Public Property u_solution_fr() As String
            Get
                Return CType(Me("u_solution_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_solution_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-helper")>
        Public Property u_solution_sc() As String
            Get
                Return CType(Me("u_solution_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_solution_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-helper")>
        Public Property u_solution_tc() As String
            Get
                Return CType(Me("u_solution_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_solution_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/")>
        Public Property u_company() As String
            Get
                Return CType(Me("u_company"), String)
            End Get
            Set(ByVal value As String)
                Me("u_company") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/")>
        Public Property u_company_de() As String
            Get
                Return CType(Me("u_company_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_company_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/")>
        Public Property u_company_fr() As String
            Get
                Return CType(Me("u_company_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_company_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/")>
        Public Property u_company_sc() As String
            Get
                Return CType(Me("u_company_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_company_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/")>
        Public Property u_company_tc() As String
            Get
                Return CType(Me("u_company_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_company_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/retrieve-key")>
        Public Property u_key() As String
            Get
                Return CType(Me("u_key"), String)
            End Get
            Set(ByVal value As String)
                Me("u_key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/retrieve-key")>
        Public Property u_key_de() As String
            Get
                Return CType(Me("u_key_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_key_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/retrieve-key")>
        Public Property u_key_fr() As String
            Get
                Return CType(Me("u_key_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_key_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/retrieve-key")>
        Public Property u_key_sc() As String
            Get
                Return CType(Me("u_key_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_key_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/retrieve-key")>
        Public Property u_key_tc() As String
            Get
                Return CType(Me("u_key_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_key_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x/order")>
        Public Property u_order_clean() As String
            Get
                Return CType(Me("u_order_clean"), String)
            End Get
            Set(ByVal value As String)
                Me("u_order_clean") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/de/pdf-to-x/order")>
        Public Property u_order_clean_de() As String
            Get
                Return CType(Me("u_order_clean_de"), String)
            End Get
            Set(ByVal value As String)
                Me("u_order_clean_de") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/fr/pdf-to-x/order")>
        Public Property u_order_clean_fr() As String
            Get
                Return CType(Me("u_order_clean_fr"), String)
            End Get
            Set(ByVal value As String)
                Me("u_order_clean_fr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x/order")>
        Public Property u_order_clean_sc() As String
            Get
                Return CType(Me("u_order_clean_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_order_clean_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x/order")>
        Public Property u_order_clean_tc() As String
            Get
                Return CType(Me("u_order_clean_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_order_clean_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("www.example.com/pdf-to-x")>
        Public Property u_home_clean() As String
            Get
                Return CType(Me("u_home_clean"), String)
            End Get
            Set(ByVal value As String)
                Me("u_home_clean") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/pdf-to-x/updates")>
        Public Property u_updates() As String
            Get
                Return CType(Me("u_updates"), String)
            End Get
            Set(ByVal value As String)
                Me("u_updates") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/sc/pdf-to-x/updates")>
        Public Property u_updates_sc() As String
            Get
                Return CType(Me("u_updates_sc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_updates_sc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/tc/pdf-to-x/updates")>
        Public Property u_updates_tc() As String
            Get
                Return CType(Me("u_updates_tc"), String)
            End Get
            Set(ByVal value As String)
                Me("u_updates_tc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/video/pdf-to-x")>
        Public Property u_ytb() As String
            Get
                Return CType(Me("u_ytb"), String)
            End Get
            Set(ByVal value As String)
                Me("u_ytb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/social/pdf-to-x")>
        Public Property u_facebook() As String
            Get
                Return CType(Me("u_facebook"), String)
            End Get
            Set(ByVal value As String)
                Me("u_facebook") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/microblog/pdf-to-x")>
        Public Property u_twitter() As String
            Get
                Return CType(Me("u_twitter"), String)
            End Get
            Set(ByVal value As String)
                Me("u_twitter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/translate")>
        Public Property u_translate() As String
            Get
                Return CType(Me("u_translate"), String)
            End Get
            Set(ByVal value As String)
                Me("u_translate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.example.com/support")>
        Public Property u_show_help() As String
            Get
                Return CType(Me("u_show_help"), String)
            End Get
            Set(ByVal value As String)
                Me("u_show_help") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("latest_ver.txt")>
        Public Property u_latest() As String
            Get
                Return CType(Me("u_latest"), String)
            End Get
            Set(ByVal value As String)
                Me("u_latest") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
