/*
 * Holds resource records in memory as a single table named Resources, whose columns are RES_UID (a
 * Guid) and RES_NAME (a string), typed so callers work with ResourcesRow objects. The constructor
 * builds the table and stores a reference to it. The table stores references to its columns, and
 * each row stores a reference to its owning table. After either Clone, InitVars must run to point
 * these references at the copy's objects, which it finds by name.
 */
#pragma warning disable 1591

namespace ProjTool.ResourceWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("ResourceDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class ResourceDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// InitClass fills this at construction, and InitVars fills it after Clone; the Resources
        /// property exposes it unchanged.
        /// </summary>
        private ResourcesDataTable tableResources;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ResourceDataSet() {
            // InitClass runs between BeginInit and EndInit, so its changes count as a single
            // initialization.
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ResourcesDataTable Resources {
            get {
                return this.tableResources;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // InitVars then rebinds tableResources to the table inside the copy, not the one in
            // this set.
            ResourceDataSet cln = ((ResourceDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // The table is found by the name Resources; if it is absent the result is null and the
            // column rebinding is skipped.
            this.tableResources = ((ResourcesDataTable)(base.Tables["Resources"]));
            if ((this.tableResources != null)) {
                this.tableResources.InitVars();
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "ResourceDataSet";
            this.Prefix = "";
            // This XML namespace is used both to write the set as XML and to read it back.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/ResourceDataSet/";
            // InitClass adds no unique or key constraints here.
            this.EnforceConstraints = true;
            // Serialization includes the schema as well as the rows.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableResources = new ResourcesDataTable();
            // Adding the table to Tables lets InitVars and serialization locate it by name.
            base.Tables.Add(this.tableResources);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ResourcesDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// The row accessors reach the columns through these references; InitClass creates them
            /// and InitVars rebinds them in a clone.
            /// </summary>
            private global::System.Data.DataColumn columnRES_UID;
            
            private global::System.Data.DataColumn columnRES_NAME;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ResourcesDataTable() {
                // The name is given before InitClass runs, and the set's InitVars depends on this
                // exact name, Resources.
                this.TableName = "Resources";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn RES_UIDColumn {
                get {
                    return this.columnRES_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn RES_NAMEColumn {
                get {
                    return this.columnRES_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    // The count includes rows marked deleted until AcceptChanges removes them.
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ResourcesRow this[int index] {
                get {
                    // Every row here comes from NewRowFromBuilder as a ResourcesRow, so the cast
                    // is valid; an index that is out of range throws from Rows.
                    return ((ResourcesRow)(this.Rows[index]));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddResourcesRow(ResourcesRow row) {
                // The row should come from NewResourcesRow. Rows.Add throws for a row that already
                // belongs to a table.
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                // The enumerator returns object, so loops have to cast each item to ResourcesRow.
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                // The base copy has the columns but not these field bindings, which InitVars
                // restores by name.
                ResourcesDataTable cln = ((ResourcesDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                // Base copying methods use this, so a copy of this table is a ResourcesDataTable.
                return new ResourcesDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                // A column that cannot be found yields null, and any row accessor that uses it
                // would then fail.
                this.columnRES_UID = base.Columns["RES_UID"];
                this.columnRES_NAME = base.Columns["RES_NAME"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // Both columns accept DBNull because neither is marked as non-null.
                this.columnRES_UID = new global::System.Data.DataColumn("RES_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_UID);
                this.columnRES_NAME = new global::System.Data.DataColumn("RES_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_NAME);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ResourcesRow NewResourcesRow() {
                // The cast succeeds because NewRow calls NewRowFromBuilder. The new row belongs to
                // no table until AddResourcesRow is called.
                return ((ResourcesRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                // The base calls this whenever it builds a row, so every row in this table is a
                // ResourcesRow.
                return new ResourcesRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ResourcesRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ResourcesRow : global::System.Data.DataRow {
            
            private ResourcesDataTable tableResources;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ResourcesRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The row is already linked to its table at this point, so this cast is valid.
                this.tableResources = ((ResourcesDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid RES_UID {
                get {
                    try {
                        // DBNull cannot be cast to Guid; the resulting InvalidCastException is
                        // rethrown as a StrongTypingException.
                        return ((global::System.Guid)(this[this.tableResources.RES_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'RES_UID\' in table \'Resources\' is DBNull.", e);
                    }
                }
                set {
                    // On a row already in the table, writing here marks the row as modified.
                    this[this.tableResources.RES_UIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string RES_NAME {
                get {
                    try {
                        // A RES_NAME cell holding DBNull raises StrongTypingException, so the
                        // getter never returns null.
                        return ((string)(this[this.tableResources.RES_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'RES_NAME\' in table \'Resources\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableResources.RES_NAMEColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
