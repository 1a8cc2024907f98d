using System.CodeDom.Compiler;
using System.ComponentModel;
namespace MELVANIA.Output.MantisBT.Mantis.MantisConnect
{
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_config_get_stringCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_config_get_stringCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_access_levelsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_access_levelsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_custom_field_typesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_custom_field_typesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_etasCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_etasCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_getCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_getCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_prioritiesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_prioritiesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_project_statusCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_project_statusCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_project_view_statesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_project_view_statesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_projectionsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_projectionsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_reproducibilitiesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_reproducibilitiesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_resolutionsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_resolutionsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_severitiesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_severitiesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_statusCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_statusCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_enum_view_statesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_enum_view_statesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_filter_getCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_filter_getCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_filter_get_issue_headersCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_filter_get_issue_headersCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_filter_get_issuesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_filter_get_issuesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_attachment_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_attachment_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_attachment_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_attachment_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_attachment_getCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_attachment_getCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_checkinCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_checkinCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_existsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_existsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_getCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_getCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_get_biggest_idCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_get_biggest_idCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_get_id_from_summaryCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_get_id_from_summaryCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_note_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_note_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_note_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_note_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_relationship_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_relationship_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_relationship_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_relationship_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_issue_updateCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_issue_updateCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_add_categoryCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_add_categoryCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_attachment_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_attachment_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_attachment_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_attachment_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_attachment_getCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_attachment_getCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_delete_categoryCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_delete_categoryCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_attachmentsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_attachmentsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_categoriesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_categoriesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_custom_fieldsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_custom_fieldsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_id_from_nameCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_id_from_nameCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_issue_headersCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_issue_headersCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_issuesCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_issuesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_released_versionsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_released_versionsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_unreleased_versionsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_unreleased_versionsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_usersCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_usersCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_get_versionsCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_get_versionsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_rename_category_by_nameCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_rename_category_by_nameCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_updateCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_updateCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_version_addCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_version_addCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_version_deleteCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_version_deleteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_project_version_updateCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_project_version_updateCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_projects_get_user_accessibleCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_projects_get_user_accessibleCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
    [GeneratedCode("System.Web.Services", "4.0.30319.34209")]
    public partial class mc_versionCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;
        internal mc_versionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }
    }
}
