/*
 * Holds one project's site details as a typed DataSet with one table, ProjWssInfo. The table has a
 * Guid PROJECT_UID, the PROJECT_NAME, and four URL strings for the workspace, risks, documents and
 * issues. ReadWssData in WssInterop returns an instance of this set as its SOAP result. The set's
 * constructor builds and registers the table, and the table's constructor builds its six columns,
 * each inside BeginInit/EndInit. Clone on either level copies through the base class and then
 * calls InitVars, which looks the table and each column up by name, so the cached fields point at
 * the copy's objects. The typed row properties read and write through those cached columns, so the
 * names used in InitClass and InitVars must stay the same.
 */
#pragma warning disable 1591

namespace ProjTool.WssInteropWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("ProjectWSSInfoDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class ProjectWSSInfoDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// InitClass sets this for a new set and InitVars sets it for a copy; the ProjWssInfo
        /// property returns it as it stands.
        /// </summary>
        private ProjWssInfoDataTable tableProjWssInfo;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ProjectWSSInfoDataSet() {
            // InitClass runs inside the ISupportInitialize bracket that DataSet offers for
            // building a schema, so the table is added as one initialization.
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        /// <summary>
        /// This is null only if InitVars ran on a set that has no ProjWssInfo table.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ProjWssInfoDataTable ProjWssInfo {
            get {
                return this.tableProjWssInfo;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // The copy the base Clone returns holds its own copied table, so InitVars must point
            // the typed field at it. Without that, ProjWssInfo on the copy would not give the
            // copy's table.
            ProjectWSSInfoDataSet cln = ((ProjectWSSInfoDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // The lookup is by the TableName given in the table's constructor. A missing table
            // gives null and the null check skips the column lookups. A table of this name but of
            // another class makes the cast throw.
            this.tableProjWssInfo = ((ProjWssInfoDataTable)(base.Tables["ProjWssInfo"]));
            if ((this.tableProjWssInfo != null)) {
                this.tableProjWssInfo.InitVars();
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "ProjectWSSInfoDataSet";
            this.Prefix = "";
            // DataSetName and this namespace are the names the set's XML is written and read
            // under, so they must match the XML the service sends.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/ProjectWSSInfoDataSet/";
            this.EnforceConstraints = true;
            // IncludeSchema keeps the full schema in the serialized form.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableProjWssInfo = new ProjWssInfoDataTable();
            base.Tables.Add(this.tableProjWssInfo);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ProjWssInfoDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// There are six column fields. Each is filled by InitClass for a new table and by
            /// InitVars for a clone, and the ProjWssInfoRow properties go through them rather than
            /// looking columns up by name.
            /// </summary>
            private global::System.Data.DataColumn columnPROJECT_UID;
            
            private global::System.Data.DataColumn columnPROJECT_NAME;
            
            private global::System.Data.DataColumn columnPROJECT_WORKSPACE_URL;
            
            private global::System.Data.DataColumn columnPROJECT_RISKS_URL;
            
            private global::System.Data.DataColumn columnPROJECT_DOCUMENTS_URL;
            
            private global::System.Data.DataColumn columnPROJECT_ISSUES_URL;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjWssInfoDataTable() {
                // The name is set before InitClass runs, and it is this name that the set's
                // InitVars looks up.
                this.TableName = "ProjWssInfo";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_UIDColumn {
                get {
                    return this.columnPROJECT_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_NAMEColumn {
                get {
                    return this.columnPROJECT_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_WORKSPACE_URLColumn {
                get {
                    return this.columnPROJECT_WORKSPACE_URL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_RISKS_URLColumn {
                get {
                    return this.columnPROJECT_RISKS_URL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_DOCUMENTS_URLColumn {
                get {
                    return this.columnPROJECT_DOCUMENTS_URL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJECT_ISSUES_URLColumn {
                get {
                    return this.columnPROJECT_ISSUES_URL;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because NewRowFromBuilder builds only ProjWssInfoRow; an index
            /// outside 0 to Count-1 makes Rows throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjWssInfoRow this[int index] {
                get {
                    return ((ProjWssInfoRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Pass a row made by NewProjWssInfoRow on this table; Rows.Add throws for a row that
            /// already belongs to a table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddProjWssInfoRow(ProjWssInfoRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// This yields the rows as object, so a foreach loop over the table has to name
            /// ProjWssInfoRow as its item type to get typed rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                // base.Clone builds the copy through CreateInstance, so this cast succeeds;
                // InitVars then points the six column fields at the copy's columns.
                ProjWssInfoDataTable cln = ((ProjWssInfoDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// The base DataTable creates copies through this method, so they keep the typed class.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new ProjWssInfoDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                // Each name matches the one used in InitClass. A missing column makes the field
                // null, and the matching row property would then throw when used.
                this.columnPROJECT_UID = base.Columns["PROJECT_UID"];
                this.columnPROJECT_NAME = base.Columns["PROJECT_NAME"];
                this.columnPROJECT_WORKSPACE_URL = base.Columns["PROJECT_WORKSPACE_URL"];
                this.columnPROJECT_RISKS_URL = base.Columns["PROJECT_RISKS_URL"];
                this.columnPROJECT_DOCUMENTS_URL = base.Columns["PROJECT_DOCUMENTS_URL"];
                this.columnPROJECT_ISSUES_URL = base.Columns["PROJECT_ISSUES_URL"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // PROJECT_UID is the only non-string column. All six allow DBNull, so every
                // property of a fresh row reads DBNull until it is assigned.
                this.columnPROJECT_UID = new global::System.Data.DataColumn("PROJECT_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_UID);
                this.columnPROJECT_NAME = new global::System.Data.DataColumn("PROJECT_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_NAME);
                this.columnPROJECT_WORKSPACE_URL = new global::System.Data.DataColumn("PROJECT_WORKSPACE_URL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_WORKSPACE_URL);
                this.columnPROJECT_RISKS_URL = new global::System.Data.DataColumn("PROJECT_RISKS_URL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_RISKS_URL);
                this.columnPROJECT_DOCUMENTS_URL = new global::System.Data.DataColumn("PROJECT_DOCUMENTS_URL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_DOCUMENTS_URL);
                this.columnPROJECT_ISSUES_URL = new global::System.Data.DataColumn("PROJECT_ISSUES_URL", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJECT_ISSUES_URL);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjWssInfoRow NewProjWssInfoRow() {
                // NewRow builds the row through NewRowFromBuilder, so the cast to ProjWssInfoRow
                // holds. The row stays detached until AddProjWssInfoRow adds it.
                return ((ProjWssInfoRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ProjWssInfoRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ProjWssInfoRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ProjWssInfoRow : global::System.Data.DataRow {
            
            private ProjWssInfoDataTable tableProjWssInfo;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ProjWssInfoRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The owning table is cached at build time so that each property reaches its
                // column field without casting Table on every access.
                this.tableProjWssInfo = ((ProjWssInfoDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid PROJECT_UID {
                get {
                    try {
                        // An unset PROJECT_UID holds DBNull.Value. Casting that to Guid throws
                        // InvalidCastException, which is rethrown as StrongTypingException with
                        // the cause kept.
                        return ((global::System.Guid)(this[this.tableProjWssInfo.PROJECT_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_UID\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_UIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJECT_NAME {
                get {
                    try {
                        // A missing name is stored as DBNull.Value, not null, so the string cast
                        // throws and the getter rethrows StrongTypingException. Test
                        // IsNull(PROJECT_NAMEColumn) before reading when the name may be absent.
                        return ((string)(this[this.tableProjWssInfo.PROJECT_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_NAME\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_NAMEColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJECT_WORKSPACE_URL {
                get {
                    try {
                        // This is the one column with a null-check helper,
                        // IsPROJECT_WORKSPACE_URLNull. For the name and the risks, documents and
                        // issues URLs, callers must use IsNull with the column to avoid a
                        // StrongTypingException.
                        return ((string)(this[this.tableProjWssInfo.PROJECT_WORKSPACE_URLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_WORKSPACE_URL\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_WORKSPACE_URLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJECT_RISKS_URL {
                get {
                    try {
                        // As with the other string columns, a risks URL that was never set throws
                        // StrongTypingException here rather than returning null.
                        return ((string)(this[this.tableProjWssInfo.PROJECT_RISKS_URLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_RISKS_URL\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_RISKS_URLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJECT_DOCUMENTS_URL {
                get {
                    try {
                        return ((string)(this[this.tableProjWssInfo.PROJECT_DOCUMENTS_URLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_DOCUMENTS_URL\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_DOCUMENTS_URLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJECT_ISSUES_URL {
                get {
                    try {
                        return ((string)(this[this.tableProjWssInfo.PROJECT_ISSUES_URLColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJECT_ISSUES_URL\' in table \'ProjWssInfo\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjWssInfo.PROJECT_ISSUES_URLColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPROJECT_WORKSPACE_URLNull() {
                // Returns true when the workspace URL holds DBNull, which is exactly the case in
                // which reading PROJECT_WORKSPACE_URL would throw.
                return this.IsNull(this.tableProjWssInfo.PROJECT_WORKSPACE_URLColumn);
            }
        }
    }
}

#pragma warning restore 1591
