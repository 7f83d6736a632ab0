Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Brachystochrone.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property icon_back_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_back_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_brachistokrone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_brachistokrone", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_details() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_details", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_document_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_document_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_down_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_down_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icon_Exit_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon_Exit_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_export() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_export", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_forward_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_forward_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_bravoto2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_bravoto2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_print_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_print_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_settings_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_settings_32x32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_snapshot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_snapshot", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_up_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_up_16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Resource_form1

        Friend Sub New()
            MyBase.New()
        End Sub

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Brachystochrone.Resource_form1", GetType(Resource_form1).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property chart_yAxes_Label() As String
            Get
                Return ResourceManager.GetString("chart_yAxes_Label", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property chart_yAxes_tooltip() As String
            Get
                Return ResourceManager.GetString("chart_yAxes_tooltip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_Chart_empty() As String
            Get
                Return ResourceManager.GetString("errorMessage_Chart_empty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_Chart_export() As String
            Get
                Return ResourceManager.GetString("errorMessage_Chart_export", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_EvoDll() As String
            Get
                Return ResourceManager.GetString("errorMessage_EvoDll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_form_title() As String
            Get
                Return ResourceManager.GetString("errorMessage_form_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_getNachkommen_Q() As String
            Get
                Return ResourceManager.GetString("errorMessage_getNachkommen_Q", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_getNachkommen_std() As String
            Get
                Return ResourceManager.GetString("errorMessage_getNachkommen_std", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_getNachkommen_w() As String
            Get
                Return ResourceManager.GetString("errorMessage_getNachkommen_w", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_getNachkommen_y() As String
            Get
                Return ResourceManager.GetString("errorMessage_getNachkommen_y", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property errorMessage_Startwerte() As String
            Get
                Return ResourceManager.GetString("errorMessage_Startwerte", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property erroroMessage_toMuchValues() As String
            Get
                Return ResourceManager.GetString("erroroMessage_toMuchValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property form_title() As String
            Get
                Return ResourceManager.GetString("form_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_brachistokrone() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_brachistokrone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_brachistokrone2() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_brachistokrone2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_gerade() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_gerade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_gerade2() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_gerade2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_parabel() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_parabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_parabel2() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_parabel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_label_secondAt() As String
            Get
                Return ResourceManager.GetString("legend_Time_label_secondAt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Label_Stützstellen() As String
            Get
                Return ResourceManager.GetString("legend_Time_Label_Stützstellen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Time_Title() As String
            Get
                Return ResourceManager.GetString("legend_Time_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property legend_Types_Title() As String
            Get
                Return ResourceManager.GetString("legend_Types_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property save_fileFilter_chart() As String
            Get
                Return ResourceManager.GetString("save_fileFilter_chart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property save_fileFilter_chartValues() As String
            Get
                Return ResourceManager.GetString("save_fileFilter_chartValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property save_initialDirectory() As String
            Get
                Return ResourceManager.GetString("save_initialDirectory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property save_Table_title() As String
            Get
                Return ResourceManager.GetString("save_Table_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_deltaS() As String
            Get
                Return ResourceManager.GetString("table_brachysto_deltaS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_deltaT() As String
            Get
                Return ResourceManager.GetString("table_brachysto_deltaT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_gesZeit() As String
            Get
                Return ResourceManager.GetString("table_brachysto_gesZeit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_title() As String
            Get
                Return ResourceManager.GetString("table_brachysto_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_vMittel() As String
            Get
                Return ResourceManager.GetString("table_brachysto_vMittel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_vMomentan() As String
            Get
                Return ResourceManager.GetString("table_brachysto_vMomentan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_x() As String
            Get
                Return ResourceManager.GetString("table_brachysto_x", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_brachysto_y() As String
            Get
                Return ResourceManager.GetString("table_brachysto_y", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_deltaS() As String
            Get
                Return ResourceManager.GetString("table_gerade_deltaS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_deltaT() As String
            Get
                Return ResourceManager.GetString("table_gerade_deltaT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_gesZeit() As String
            Get
                Return ResourceManager.GetString("table_gerade_gesZeit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_title() As String
            Get
                Return ResourceManager.GetString("table_gerade_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_vMittel() As String
            Get
                Return ResourceManager.GetString("table_gerade_vMittel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_vMomentan() As String
            Get
                Return ResourceManager.GetString("table_gerade_vMomentan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_x() As String
            Get
                Return ResourceManager.GetString("table_gerade_x", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_gerade_y() As String
            Get
                Return ResourceManager.GetString("table_gerade_y", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_deltaS() As String
            Get
                Return ResourceManager.GetString("table_parabel_deltaS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_deltaT() As String
            Get
                Return ResourceManager.GetString("table_parabel_deltaT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_gesZeit() As String
            Get
                Return ResourceManager.GetString("table_parabel_gesZeit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_title() As String
            Get
                Return ResourceManager.GetString("table_parabel_title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_vMittel() As String
            Get
                Return ResourceManager.GetString("table_parabel_vMittel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_vMomentan() As String
            Get
                Return ResourceManager.GetString("table_parabel_vMomentan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_x() As String
            Get
                Return ResourceManager.GetString("table_parabel_x", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property table_parabel_y() As String
            Get
                Return ResourceManager.GetString("table_parabel_y", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tableBrachystochrone_strecke() As String
            Get
                Return ResourceManager.GetString("tableBrachystochrone_strecke", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tableGerade_strecke() As String
            Get
                Return ResourceManager.GetString("tableGerade_strecke", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tableParabel_strecke() As String
            Get
                Return ResourceManager.GetString("tableParabel_strecke", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_about() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_about", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_chart_export() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_chart_export", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_chart_export_prepare() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_chart_export_prepare", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_chart_print() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_chart_print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_chart_save() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_chart_save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_work_finished() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_work_finished", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_work_interruped() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_work_interruped", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolStripLabel_work_started() As String
            Get
                Return ResourceManager.GetString("toolStripLabel_work_started", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_brachistokrone() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_brachistokrone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_brachistokrone2() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_brachistokrone2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_gerade() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_gerade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_gerade2() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_gerade2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_parabel() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_parabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Time_parabel2() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Time_parabel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Types_brachistokrone() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Types_brachistokrone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Types_gerade() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Types_gerade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_legend_Types_parabel() As String
            Get
                Return ResourceManager.GetString("toolTip_legend_Types_parabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_about() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_about", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_close() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_close", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_export() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_export", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_bravoto() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_bravoto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_license() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_license", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_print() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_save() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_Settings_chart() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_Settings_chart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property toolTip_menu_showDetailValues() As String
            Get
                Return ResourceManager.GetString("toolTip_menu_showDetailValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tooltTip_menu_Settings_evoLibrary() As String
            Get
                Return ResourceManager.GetString("tooltTip_menu_Settings_evoLibrary", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
