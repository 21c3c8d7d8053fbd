/*
 * Holds custom field rows from the server in a single table, CustomFields, with a Guid MD_PROP_UID
 * and a string MD_PROP_NAME. The constructor creates the table and registers it. InitVars re-binds
 * the typed table and column fields by name after Clone, so those names must stay as declared. The
 * table's NewRowFromBuilder override makes every new row a CustomFieldsRow, whose properties read
 * and write through cached column objects.
 */
#pragma warning disable 1591

namespace ProjTool.CustomFieldsWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("CustomFieldDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class CustomFieldDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// Typed handle to the table held in Tables. In a fresh clone it is null until InitVars
        /// sets it again.
        /// </summary>
        private CustomFieldsDataTable tableCustomFields;
        
        /// <summary>
        /// Setup runs between BeginInit and EndInit, so the table exists by the time the
        /// constructor returns.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public CustomFieldDataSet() {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public CustomFieldsDataTable CustomFields {
            get {
                return this.tableCustomFields;
            }
        }
        
        /// <summary>
        /// base.Clone copies only the structure, without rows, into a new CustomFieldDataSet.
        /// InitVars is needed because the clone's typed field starts out null.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            CustomFieldDataSet cln = ((CustomFieldDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        /// <summary>
        /// Finds the table by the name "CustomFields". If no such table is present, the field stays
        /// null and the CustomFields property returns null.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            this.tableCustomFields = ((CustomFieldsDataTable)(base.Tables["CustomFields"]));
            if ((this.tableCustomFields != null)) {
                this.tableCustomFields.InitVars();
            }
        }
        
        /// <summary>
        /// The set name and namespace must match the XML read into the set for its elements to map
        /// onto this table. IncludeSchema makes a serialized set carry its schema.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "CustomFieldDataSet";
            this.Prefix = "";
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/CustomFieldDataSet/";
            this.EnforceConstraints = true;
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableCustomFields = new CustomFieldsDataTable();
            base.Tables.Add(this.tableCustomFields);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class CustomFieldsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            private global::System.Data.DataColumn columnMD_PROP_UID;
            
            private global::System.Data.DataColumn columnMD_PROP_NAME;
            
            /// <summary>
            /// TableName is set before the columns are built, so the set's lookup by "CustomFields"
            /// finds this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public CustomFieldsDataTable() {
                this.TableName = "CustomFields";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MD_PROP_UIDColumn {
                get {
                    return this.columnMD_PROP_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MD_PROP_NAMEColumn {
                get {
                    return this.columnMD_PROP_NAME;
                }
            }
            
            /// <summary>
            /// Count and the indexer only wrap Rows, so an index outside 0 to Count - 1 throws from
            /// Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public CustomFieldsRow this[int index] {
                get {
                    return ((CustomFieldsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The row must come from NewCustomFieldsRow on this same table and not be added yet.
            /// Rows.Add rejects a row that already belongs to a table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddCustomFieldsRow(CustomFieldsRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Lets foreach walk the rows. Items come back as object and must be cast to
            /// CustomFieldsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                CustomFieldsDataTable cln = ((CustomFieldsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// DataTable.Clone and Copy call this to build the copy, which is why the cast in Clone
            /// succeeds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new CustomFieldsDataTable();
            }
            
            /// <summary>
            /// Binds the column fields by name. A missing column leaves its field null, and the
            /// matching row property then throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnMD_PROP_UID = base.Columns["MD_PROP_UID"];
                this.columnMD_PROP_NAME = base.Columns["MD_PROP_NAME"];
            }
            
            /// <summary>
            /// No column is made non-null or unique and no key is declared here. A row may
            /// therefore hold DBNull, and two rows may share a uid.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnMD_PROP_UID = new global::System.Data.DataColumn("MD_PROP_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMD_PROP_UID);
                this.columnMD_PROP_NAME = new global::System.Data.DataColumn("MD_PROP_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMD_PROP_NAME);
            }
            
            /// <summary>
            /// NewRow calls NewRowFromBuilder below. The row stays detached until
            /// AddCustomFieldsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public CustomFieldsRow NewCustomFieldsRow() {
                return ((CustomFieldsRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new CustomFieldsRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(CustomFieldsRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class CustomFieldsRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Cached when the row is built, so each property reaches its column object without a
            /// lookup by name.
            /// </summary>
            private CustomFieldsDataTable tableCustomFields;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal CustomFieldsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableCustomFields = ((CustomFieldsDataTable)(this.Table));
            }
            
            /// <summary>
            /// A DBNull value makes the cast fail, and the getter turns that into
            /// StrongTypingException. Where the value may be absent, test IsNull(MD_PROP_UIDColumn)
            /// first.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid MD_PROP_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableCustomFields.MD_PROP_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MD_PROP_UID\' in table \'CustomFields\' is DBNull.", e);
                    }
                }
                // The setter takes a Guid, so it cannot store DBNull. Clearing the value means
                // assigning DBNull.Value through the row indexer.
                set {
                    this[this.tableCustomFields.MD_PROP_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// Follows the same rule as MD_PROP_UID: a DBNull name throws StrongTypingException
            /// instead of returning null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MD_PROP_NAME {
                get {
                    try {
                        return ((string)(this[this.tableCustomFields.MD_PROP_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MD_PROP_NAME\' in table \'CustomFields\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableCustomFields.MD_PROP_NAMEColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
