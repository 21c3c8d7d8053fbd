/*
 * Gives a DataSet an XML root and namespace named ResourceDataSet but defines no tables. It is the
 * type that ReadTimesheetApproversCompletedEventArgs.Result casts its first result to.
 */
#pragma warning disable 1591

namespace ProjTool.TimeSheetWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data. (Only ReadTimesheetApprovers names it; nothing calls that.)
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("ResourceDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class ResourceDataSet : global::System.Data.DataSet {
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ResourceDataSet() {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "ResourceDataSet";
            this.Prefix = "";
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/ResourceDataSet/";
            this.EnforceConstraints = true;
            // InitClass adds no table and keeps no table field, so no InitVars or Clone override
            // is needed to rebind anything.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
        }
    }
}

#pragma warning restore 1591
