Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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

        Friend ReadOnly Property ____Grid____() As String
            Get
                Return ResourceManager.GetString("____Grid____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ____Grid__Polar____() As String
            Get
                Return ResourceManager.GetString("____Grid__Polar____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ____Grid__Straight____() As String
            Get
                Return ResourceManager.GetString("____Grid__Straight____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ___No_Name___() As String
            Get
                Return ResourceManager.GetString("___No_Name___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property __Please_wait_____() As String
            Get
                Return ResourceManager.GetString("__Please_wait_____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _0_Elements__() As String
            Get
                Return ResourceManager.GetString("_0_Elements__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _0_items_selected__() As String
            Get
                Return ResourceManager.GetString("_0_items_selected__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _across_x___() As String
            Get
                Return ResourceManager.GetString("_across_x___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _as_it_is_either_not_visible_or_locked__() As String
            Get
                Return ResourceManager.GetString("_as_it_is_either_not_visible_or_locked__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _as_it_is_not_a_Lace_R_XP_motif__It_may_be_from_Lace_2000_or_an_earlier_version_which_is_not_supported_in_Lace_8__() As String
            Get
                Return ResourceManager.GetString("_as_it_is_not_a_Lace_R_XP_motif__It_may_be_from_Lace_2000_or_an_earlier_version_whi" &
                        "ch_is_not_supported_in_Lace_8__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _dots_per_inch__() As String
            Get
                Return ResourceManager.GetString("_dots_per_inch__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _down____() As String
            Get
                Return ResourceManager.GetString("_down____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Duplicates_Found__() As String
            Get
                Return ResourceManager.GetString("_Duplicates_Found__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Elements__() As String
            Get
                Return ResourceManager.GetString("_Elements__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ERROR__() As String
            Get
                Return ResourceManager.GetString("_ERROR__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _folders___() As String
            Get
                Return ResourceManager.GetString("_folders___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _has_changed_but_not_been_saved_yet___() As String
            Get
                Return ResourceManager.GetString("_has_changed_but_not_been_saved_yet___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _inch__() As String
            Get
                Return ResourceManager.GetString("_inch__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _is_already_in_use___() As String
            Get
                Return ResourceManager.GetString("_is_already_in_use___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _is_already_in_use_in_this_folder___() As String
            Get
                Return ResourceManager.GetString("_is_already_in_use_in_this_folder___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _items_selected__() As String
            Get
                Return ResourceManager.GetString("_items_selected__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _locked__() As String
            Get
                Return ResourceManager.GetString("_locked__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _motif_s____() As String
            Get
                Return ResourceManager.GetString("_motif_s____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _motif_s__in___() As String
            Get
                Return ResourceManager.GetString("_motif_s__in___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _motifs_in___() As String
            Get
                Return ResourceManager.GetString("_motifs_in___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _objects_selected__() As String
            Get
                Return ResourceManager.GetString("_objects_selected__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _of___() As String
            Get
                Return ResourceManager.GetString("_of___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _point() As String
            Get
                Return ResourceManager.GetString("_point", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _section_s____() As String
            Get
                Return ResourceManager.GetString("_section_s____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Select_a_Folder_to_view_motifs___() As String
            Get
                Return ResourceManager.GetString("_Select_a_Folder_to_view_motifs___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Select_a_Folder_to_view_patterns___() As String
            Get
                Return ResourceManager.GetString("_Select_a_Folder_to_view_patterns___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _selected_items_to_the_new_layer___() As String
            Get
                Return ResourceManager.GetString("_selected_items_to_the_new_layer___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Shape_near_join_may_not_be_preserved___() As String
            Get
                Return ResourceManager.GetString("_Shape_near_join_may_not_be_preserved___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _so_wizard_has_been_closed__() As String
            Get
                Return ResourceManager.GetString("_so_wizard_has_been_closed__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _There_are_no_motifs_in_this_section___() As String
            Get
                Return ResourceManager.GetString("_There_are_no_motifs_in_this_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property About_to_reset_to_manufacturers_defaults___() As String
            Get
                Return ResourceManager.GetString("About_to_reset_to_manufacturers_defaults___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_Folder__() As String
            Get
                Return ResourceManager.GetString("Add_Folder__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_Section__() As String
            Get
                Return ResourceManager.GetString("Add_Section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_Thread_Error__() As String
            Get
                Return ResourceManager.GetString("Add_Thread_Error__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property All_colours__widths__grid_settings__fonts_etc_will_be_reset___() As String
            Get
                Return ResourceManager.GetString("All_colours__widths__grid_settings__fonts_etc_will_be_reset___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Any_duplicate_items_have_been_selected__() As String
            Get
                Return ResourceManager.GetString("Any_duplicate_items_have_been_selected__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_really_sure_you_want_to_do_this___() As String
            Get
                Return ResourceManager.GetString("Are_you_really_sure_you_want_to_do_this___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_want_to_continue___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_continue___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_want_to_delete_this_folder_and_any_motifs_it_contains___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_delete_this_folder_and_any_motifs_it_contains___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_want_to_delete_this_section_and_any_motifs_it_contains___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_delete_this_section_and_any_motifs_it_contains___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_want_to_proceed___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_proceed___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_wish_to_delete___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_wish_to_delete___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_wish_to_delete_all_guidelines___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_wish_to_delete_all_guidelines___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_wish_to_delete_this_guideline___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_wish_to_delete_this_guideline___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_wish_to_delete_this_motif___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_wish_to_delete_this_motif___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Are_you_sure_you_wish_to_delete_this_thread___() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_wish_to_delete_this_thread___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Background_Angle__() As String
            Get
                Return ResourceManager.GetString("Background_Angle__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bold_Line_Repeat__() As String
            Get
                Return ResourceManager.GetString("Bold_Line_Repeat__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_Complete_Task__() As String
            Get
                Return ResourceManager.GetString("Cannot_Complete_Task__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_load_the_folder_details___() As String
            Get
                Return ResourceManager.GetString("Cannot_load_the_folder_details___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_load_the_folder_details_for_this_section___() As String
            Get
                Return ResourceManager.GetString("Cannot_load_the_folder_details_for_this_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_locate_any_Windows_fonts__() As String
            Get
                Return ResourceManager.GetString("Cannot_locate_any_Windows_fonts__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_move_elements_to_current_layer_as_it_is_either_not_visible_or_locked__() As String
            Get
                Return ResourceManager.GetString("Cannot_move_elements_to_current_layer_as_it_is_either_not_visible_or_locked__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_move_elements_to_layer___() As String
            Get
                Return ResourceManager.GetString("Cannot_move_elements_to_layer___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_move_to_back__() As String
            Get
                Return ResourceManager.GetString("Cannot_move_to_back__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_move_to_current_layer__() As String
            Get
                Return ResourceManager.GetString("Cannot_move_to_current_layer__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_move_to_front__() As String
            Get
                Return ResourceManager.GetString("Cannot_move_to_front__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_open_file____() As String
            Get
                Return ResourceManager.GetString("Cannot_open_file____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_read_from_this_device____() As String
            Get
                Return ResourceManager.GetString("Cannot_read_from_this_device____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cannot_register_PDF_creator__() As String
            Get
                Return ResourceManager.GetString("Cannot_register_PDF_creator__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Change_current_items_to_match_new_grid___() As String
            Get
                Return ResourceManager.GetString("Change_current_items_to_match_new_grid___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Change_Grid_Style__() As String
            Get
                Return ResourceManager.GetString("Change_Grid_Style__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Change_Language() As String
            Get
                Return ResourceManager.GetString("Change_Language", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Change_Layer__() As String
            Get
                Return ResourceManager.GetString("Change_Layer__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Choose_By_Grid__() As String
            Get
                Return ResourceManager.GetString("Choose_By_Grid__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Choose_By_Thread__() As String
            Get
                Return ResourceManager.GetString("Choose_By_Thread__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Click_OK_to_continue__() As String
            Get
                Return ResourceManager.GetString("Click_OK_to_continue__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cm__() As String
            Get
                Return ResourceManager.GetString("cm__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Colours_and_widths_have_been_saved_as_default_() As String
            Get
                Return ResourceManager.GetString("Colours_and_widths_have_been_saved_as_default_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Curve_Item__() As String
            Get
                Return ResourceManager.GetString("Curve_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Curved_Gimp_Item__() As String
            Get
                Return ResourceManager.GetString("Curved_Gimp_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_curve_node__() As String
            Get
                Return ResourceManager.GetString("Delete_curve_node__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Folder__() As String
            Get
                Return ResourceManager.GetString("Delete_Folder__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Guideline__() As String
            Get
                Return ResourceManager.GetString("Delete_Guideline__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Guidelines__() As String
            Get
                Return ResourceManager.GetString("Delete_Guidelines__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Motif__() As String
            Get
                Return ResourceManager.GetString("Delete_Motif__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Pattern__() As String
            Get
                Return ResourceManager.GetString("Delete_Pattern__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Section__() As String
            Get
                Return ResourceManager.GetString("Delete_Section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete_Thread__() As String
            Get
                Return ResourceManager.GetString("Delete_Thread__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DEMO__() As String
            Get
                Return ResourceManager.GetString("DEMO__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property denmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("denmark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Design_has_not_been_saved___() As String
            Get
                Return ResourceManager.GetString("Design_has_not_been_saved___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DevComponents_DotNetBar2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("DevComponents_DotNetBar2", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property Diagonal__() As String
            Get
                Return ResourceManager.GetString("Diagonal__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Directory_doesn_t_exist___() As String
            Get
                Return ResourceManager.GetString("Directory_doesn_t_exist___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Do_you_want_to_change_the_layer_of_the___() As String
            Get
                Return ResourceManager.GetString("Do_you_want_to_change_the_layer_of_the___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Do_you_want_to_join_these_two_curves___() As String
            Get
                Return ResourceManager.GetString("Do_you_want_to_join_these_two_curves___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Document___() As String
            Get
                Return ResourceManager.GetString("Document___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dot_item__() As String
            Get
                Return ResourceManager.GetString("dot_item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Download_in_Progress__() As String
            Get
                Return ResourceManager.GetString("Download_in_Progress__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit_folder__() As String
            Get
                Return ResourceManager.GetString("Edit_folder__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit_folder_name__() As String
            Get
                Return ResourceManager.GetString("Edit_folder_name__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit_section__() As String
            Get
                Return ResourceManager.GetString("Edit_section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit_section_name__() As String
            Get
                Return ResourceManager.GetString("Edit_section_name__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Enter_name_for_folder__() As String
            Get
                Return ResourceManager.GetString("Enter_name_for_folder__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Enter_name_for_new_folder___() As String
            Get
                Return ResourceManager.GetString("Enter_name_for_new_folder___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Enter_name_for_new_section___() As String
            Get
                Return ResourceManager.GetString("Enter_name_for_new_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Enter_name_for_section__() As String
            Get
                Return ResourceManager.GetString("Enter_name_for_section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Enter_value__() As String
            Get
                Return ResourceManager.GetString("Enter_value__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EPS_Files____eps____eps__() As String
            Get
                Return ResourceManager.GetString("EPS_Files____eps____eps__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_Connecting_To_The_Update_Server__() As String
            Get
                Return ResourceManager.GetString("Error_Connecting_To_The_Update_Server__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_drawing_background____() As String
            Get
                Return ResourceManager.GetString("Error_drawing_background____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_exiting____() As String
            Get
                Return ResourceManager.GetString("Error_exiting____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_loading___() As String
            Get
                Return ResourceManager.GetString("Error_loading___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_loading_default_layers____() As String
            Get
                Return ResourceManager.GetString("Error_loading_default_layers____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_loading_default_widths_file____() As String
            Get
                Return ResourceManager.GetString("Error_loading_default_widths_file____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_Loading_Picture__() As String
            Get
                Return ResourceManager.GetString("Error_Loading_Picture__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_loading_templates____() As String
            Get
                Return ResourceManager.GetString("Error_loading_templates____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_loading_threadfile__() As String
            Get
                Return ResourceManager.GetString("Error_loading_threadfile__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_saving_colours_file___() As String
            Get
                Return ResourceManager.GetString("Error_saving_colours_file___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_saving_layers___() As String
            Get
                Return ResourceManager.GetString("Error_saving_layers___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_saving_widths_file___() As String
            Get
                Return ResourceManager.GetString("Error_saving_widths_file___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Error_Updating__() As String
            Get
                Return ResourceManager.GetString("Error_Updating__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Export_complete__() As String
            Get
                Return ResourceManager.GetString("Export_complete__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Export_Design__() As String
            Get
                Return ResourceManager.GetString("Export_Design__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Export_Motifs__() As String
            Get
                Return ResourceManager.GetString("Export_Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpTreeLib() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ExpTreeLib", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property Fan_Item__() As String
            Get
                Return ResourceManager.GetString("Fan_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Font_settings_saved_as_default() As String
            Get
                Return ResourceManager.GetString("Font_settings_saved_as_default", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property france() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("france", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property germany() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("germany", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gimp_Item__() As String
            Get
                Return ResourceManager.GetString("Gimp_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Grid____() As String
            Get
                Return ResourceManager.GetString("Grid____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Grid__Polar__() As String
            Get
                Return ResourceManager.GetString("Grid__Polar__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Grid__Straight__() As String
            Get
                Return ResourceManager.GetString("Grid__Straight__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Group_of___() As String
            Get
                Return ResourceManager.GetString("Group_of___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Horizonal_Offset__() As String
            Get
                Return ResourceManager.GetString("Horizonal_Offset__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Horizontal__() As String
            Get
                Return ResourceManager.GetString("Horizontal__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hour__() As String
            Get
                Return ResourceManager.GetString("hour__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Import_Motifs__() As String
            Get
                Return ResourceManager.GetString("Import_Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property inches__() As String
            Get
                Return ResourceManager.GetString("inches__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invalid_File_Extension__() As String
            Get
                Return ResourceManager.GetString("Invalid_File_Extension__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Join_Curves__() As String
            Get
                Return ResourceManager.GetString("Join_Curves__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JPG_Files____jpg____jpg__() As String
            Get
                Return ResourceManager.GetString("JPG_Files____jpg____jpg__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace_8_Motifs__() As String
            Get
                Return ResourceManager.GetString("Lace_8_Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_cannot_connect_to_the_internet___() As String
            Get
                Return ResourceManager.GetString("Lace8_cannot_connect_to_the_internet___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_cannot_locate__() As String
            Get
                Return ResourceManager.GetString("Lace8_cannot_locate__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_encountered_an_error_checking_for_updates___() As String
            Get
                Return ResourceManager.GetString("Lace8_encountered_an_error_checking_for_updates___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_settings_from_the_current_design_have_been_saved_as_default__() As String
            Get
                Return ResourceManager.GetString("Lace8_settings_from_the_current_design_have_been_saved_as_default__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_update_is_ready_to_install__() As String
            Get
                Return ResourceManager.GetString("Lace8_update_is_ready_to_install__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lace8_will_now_exit_and_restart_to_apply_the_update___() As String
            Get
                Return ResourceManager.GetString("Lace8_will_now_exit_and_restart_to_apply_the_update___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Last_Save____() As String
            Get
                Return ResourceManager.GetString("Last_Save____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Layer__() As String
            Get
                Return ResourceManager.GetString("Layer__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property layer_init__() As String
            Get
                Return ResourceManager.GetString("layer_init__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Layer_Initial__() As String
            Get
                Return ResourceManager.GetString("Layer_Initial__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Layer_Initial_Colon__() As String
            Get
                Return ResourceManager.GetString("Layer_Initial_Colon__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Layers_have_been_saved_as_default___() As String
            Get
                Return ResourceManager.GetString("Layers_have_been_saved_as_default___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Leaf_Item__() As String
            Get
                Return ResourceManager.GetString("Leaf_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Loading_pattern___() As String
            Get
                Return ResourceManager.GetString("Loading_pattern___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property minute__() As String
            Get
                Return ResourceManager.GetString("minute__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mm__() As String
            Get
                Return ResourceManager.GetString("mm__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Motifs__() As String
            Get
                Return ResourceManager.GetString("Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property netherlands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("netherlands", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property New_Design___() As String
            Get
                Return ResourceManager.GetString("New_Design___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property New_Folder__() As String
            Get
                Return ResourceManager.GetString("New_Folder__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property New_Section__() As String
            Get
                Return ResourceManager.GetString("New_Section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_Area_To_Fill___() As String
            Get
                Return ResourceManager.GetString("No_Area_To_Fill___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_Internet_connection_detected__() As String
            Get
                Return ResourceManager.GetString("No_Internet_connection_detected__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_Name__() As String
            Get
                Return ResourceManager.GetString("No_Name__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Not_importing_motif_from_file____() As String
            Get
                Return ResourceManager.GetString("Not_importing_motif_from_file____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Not_Registered__() As String
            Get
                Return ResourceManager.GetString("Not_Registered__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Not_Registered_Demo__() As String
            Get
                Return ResourceManager.GetString("Not_Registered_Demo__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Not_Specified__() As String
            Get
                Return ResourceManager.GetString("Not_Specified__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nothing_To_Print___() As String
            Get
                Return ResourceManager.GetString("Nothing_To_Print___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PDF_Files____pdf____pdf__() As String
            Get
                Return ResourceManager.GetString("PDF_Files____pdf____pdf__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Picture_Item__() As String
            Get
                Return ResourceManager.GetString("Picture_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_check_back__() As String
            Get
                Return ResourceManager.GetString("Please_check_back__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_check_your_internet_connection_and_or_try_again_later___() As String
            Get
                Return ResourceManager.GetString("Please_check_your_internet_connection_and_or_try_again_later___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_ensure_a_folder_is_selected_before_deleting_a_section__() As String
            Get
                Return ResourceManager.GetString("Please_ensure_a_folder_is_selected_before_deleting_a_section__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_enter_the_name_of_the_registered_user_before_continuing_() As String
            Get
                Return ResourceManager.GetString("Please_enter_the_name_of_the_registered_user_before_continuing_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_select_an_existing_folder_or_create_a_new_one___() As String
            Get
                Return ResourceManager.GetString("Please_select_an_existing_folder_or_create_a_new_one___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PNG_Files____png____png__() As String
            Get
                Return ResourceManager.GetString("PNG_Files____png____png__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property point() As String
            Get
                Return ResourceManager.GetString("point", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property points__() As String
            Get
                Return ResourceManager.GetString("points__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Preferences_Saved__() As String
            Get
                Return ResourceManager.GetString("Preferences_Saved__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print__() As String
            Get
                Return ResourceManager.GetString("Print__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Problem_Loading_Fonts__() As String
            Get
                Return ResourceManager.GetString("Problem_Loading_Fonts__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Problem_loading_guidelines___() As String
            Get
                Return ResourceManager.GetString("Problem_loading_guidelines___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Problem_loading_threads___() As String
            Get
                Return ResourceManager.GetString("Problem_loading_threads___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Reading_file____() As String
            Get
                Return ResourceManager.GetString("Reading_file____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ready_To_Restore_Motifs__() As String
            Get
                Return ResourceManager.GetString("Ready_To_Restore_Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Register() As String
            Get
                Return ResourceManager.GetString("Register", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Registered_To() As String
            Get
                Return ResourceManager.GetString("Registered_To", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Registration_Error() As String
            Get
                Return ResourceManager.GetString("Registration_Error", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Restart_to_apply_language() As String
            Get
                Return ResourceManager.GetString("Restart_to_apply_language", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Restore_Motif_Backup__() As String
            Get
                Return ResourceManager.GetString("Restore_Motif_Backup__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Restore_Motifs__() As String
            Get
                Return ResourceManager.GetString("Restore_Motifs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Restoring_a_motif___() As String
            Get
                Return ResourceManager.GetString("Restoring_a_motif___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Roseground_Item__() As String
            Get
                Return ResourceManager.GetString("Roseground_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rotate__() As String
            Get
                Return ResourceManager.GetString("Rotate__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rotated_item_or_items_would_be_off_the_grid___() As String
            Get
                Return ResourceManager.GetString("Rotated_item_or_items_would_be_off_the_grid___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ruler_Scale__() As String
            Get
                Return ResourceManager.GetString("Ruler_Scale__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Save_as_Default__() As String
            Get
                Return ResourceManager.GetString("Save_as_Default__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Save_Design__() As String
            Get
                Return ResourceManager.GetString("Save_Design__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Save_Font_As_Default__() As String
            Get
                Return ResourceManager.GetString("Save_Font_As_Default__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property second___() As String
            Get
                Return ResourceManager.GetString("second___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Select_default_folder_for_your_designs__() As String
            Get
                Return ResourceManager.GetString("Select_default_folder_for_your_designs__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Select_Grid_Error__() As String
            Get
                Return ResourceManager.GetString("Select_Grid_Error__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Select_method_to_select_ruler_scale__() As String
            Get
                Return ResourceManager.GetString("Select_method_to_select_ruler_scale__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Selection_of___() As String
            Get
                Return ResourceManager.GetString("Selection_of___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Serial_Number() As String
            Get
                Return ResourceManager.GetString("Serial_Number", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Serial_Number__Not_Registered___Demo() As String
            Get
                Return ResourceManager.GetString("Serial_Number__Not_Registered___Demo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Settings_Saved__() As String
            Get
                Return ResourceManager.GetString("Settings_Saved__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Setup_Ruler__() As String
            Get
                Return ResourceManager.GetString("Setup_Ruler__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Shape_Item__() As String
            Get
                Return ResourceManager.GetString("Shape_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Size_Equals__() As String
            Get
                Return ResourceManager.GetString("Size_Equals__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sorry__but_I_can_t_find_any_motif_files_in_the_selected_folder___() As String
            Get
                Return ResourceManager.GetString("Sorry__but_I_can_t_find_any_motif_files_in_the_selected_folder___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sorry__you_must_leave_at_least_4_nodes_in_a_curve___() As String
            Get
                Return ResourceManager.GetString("Sorry__you_must_leave_at_least_4_nodes_in_a_curve___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sorry_but_the_folder___() As String
            Get
                Return ResourceManager.GetString("Sorry_but_the_folder___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sorry_but_the_section___() As String
            Get
                Return ResourceManager.GetString("Sorry_but_the_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property spain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spain", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Straight__() As String
            Get
                Return ResourceManager.GetString("Straight__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tally_Item__() As String
            Get
                Return ResourceManager.GetString("Tally_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Text_Item__() As String
            Get
                Return ResourceManager.GetString("Text_Item__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_current_grid_and_ruler_settings_will_be_used_for_all_new_designs___() As String
            Get
                Return ResourceManager.GetString("The_current_grid_and_ruler_settings_will_be_used_for_all_new_designs___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_design_is_empty__It_s_probably_a_waste_of_paper_printing_a_blank_sheet____() As String
            Get
                Return ResourceManager.GetString("The_design_is_empty__It_s_probably_a_waste_of_paper_printing_a_blank_sheet____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_error_is____() As String
            Get
                Return ResourceManager.GetString("The_error_is____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_error_was____() As String
            Get
                Return ResourceManager.GetString("The_error_was____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_folder_you_selected_does_not_exist___() As String
            Get
                Return ResourceManager.GetString("The_folder_you_selected_does_not_exist___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_selected_settings_have_been_saved_as_default___() As String
            Get
                Return ResourceManager.GetString("The_selected_settings_have_been_saved_as_default___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_are_no_items_in_the_design___() As String
            Get
                Return ResourceManager.GetString("There_are_no_items_in_the_design___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_are_no_motifs___() As String
            Get
                Return ResourceManager.GetString("There_are_no_motifs___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_a_problem_downloading_the_update___() As String
            Get
                Return ResourceManager.GetString("There_was_a_problem_downloading_the_update___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_a_problem_downloading_the_update______() As String
            Get
                Return ResourceManager.GetString("There_was_a_problem_downloading_the_update______", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_a_problem_loading_the_image____() As String
            Get
                Return ResourceManager.GetString("There_was_a_problem_loading_the_image____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_a_problem_saving_the_file__Error_was____() As String
            Get
                Return ResourceManager.GetString("There_was_a_problem_saving_the_file__Error_was____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_a_problem_updating______() As String
            Get
                Return ResourceManager.GetString("There_was_a_problem_updating______", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_an_error_loading_the_picture___() As String
            Get
                Return ResourceManager.GetString("There_was_an_error_loading_the_picture___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property This_backup_contains___() As String
            Get
                Return ResourceManager.GetString("This_backup_contains___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property This_folder_contains___() As String
            Get
                Return ResourceManager.GetString("This_folder_contains___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property This_is_a_demo_version__() As String
            Get
                Return ResourceManager.GetString("This_is_a_demo_version__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property This_section_contains___() As String
            Get
                Return ResourceManager.GetString("This_section_contains___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thread____() As String
            Get
                Return ResourceManager.GetString("Thread____", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Total_Pages_Equals__() As String
            Get
                Return ResourceManager.GetString("Total_Pages_Equals__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property uk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Use_one_of_the_threads__() As String
            Get
                Return ResourceManager.GetString("Use_one_of_the_threads__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Use_the_standard_list_of_grids__() As String
            Get
                Return ResourceManager.GetString("Use_the_standard_list_of_grids__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property User_Defined__() As String
            Get
                Return ResourceManager.GetString("User_Defined__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Vertical__() As String
            Get
                Return ResourceManager.GetString("Vertical__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Vertical_Offset__() As String
            Get
                Return ResourceManager.GetString("Vertical_Offset__", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Whats_new_in_version___() As String
            Get
                Return ResourceManager.GetString("Whats_new_in_version___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Would_you_like_to_save_the_changes___() As String
            Get
                Return ResourceManager.GetString("Would_you_like_to_save_the_changes___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_are_currently_already_using_the_latest_version_of_Lace8___() As String
            Get
                Return ResourceManager.GetString("You_are_currently_already_using_the_latest_version_of_Lace8___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_are_up_to_date___() As String
            Get
                Return ResourceManager.GetString("You_are_up_to_date___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_enter_a_value___() As String
            Get
                Return ResourceManager.GetString("You_must_enter_a_value___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_enter_a_value_for_your_user_defined_grid_size_() As String
            Get
                Return ResourceManager.GetString("You_must_enter_a_value_for_your_user_defined_grid_size_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_enter_a_value_for_your_user_defined_grid_size___() As String
            Get
                Return ResourceManager.GetString("You_must_enter_a_value_for_your_user_defined_grid_size___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_folder_before_adding_a_section___() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_folder_before_adding_a_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_folder_before_editing_a_section___() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_folder_before_editing_a_section___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_grid___() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_grid___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_thread_() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_thread_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_thread___() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_thread___", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_a_user_thread_name_() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_user_thread_name_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property You_must_select_at_least_one_grid_() As String
            Get
                Return ResourceManager.GetString("You_must_select_at_least_one_grid_", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
