/*
 * Holds a team list in memory as one table named ProjectTeam, with a Guid column RES_UID and a
 * string column RES_NAME, read as ProjectTeamRow objects. The set creates the table and keeps a
 * field pointing to it. The table keeps fields for its two columns, and each row keeps a field for
 * its table. These fields are plain references, so both Clone methods call InitVars to bind them
 * again, by name, in the copy.
 */
#pragma warning disable 1591

namespace ProjTool.ProjectWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("ProjectTeamDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class ProjectTeamDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// InitClass sets this, and InitVars sets it again after Clone; the ProjectTeam property
        /// returns it as it is.
        /// </summary>
        private ProjectTeamDataTable tableProjectTeam;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ProjectTeamDataSet() {
            // BeginInit and EndInit wrap InitClass, so the table and settings are applied as one
            // initialization.
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ProjectTeamDataTable ProjectTeam {
            get {
                return this.tableProjectTeam;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // The copy must point at its own table, not at this set's table, so InitVars looks the
            // table up again by name.
            ProjectTeamDataSet cln = ((ProjectTeamDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // If the set has no table named ProjectTeam, this lookup gives null and the column
            // binding below is skipped.
            this.tableProjectTeam = ((ProjectTeamDataTable)(base.Tables["ProjectTeam"]));
            if ((this.tableProjectTeam != null)) {
                this.tableProjectTeam.InitVars();
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "ProjectTeamDataSet";
            this.Prefix = "";
            // This is the XML namespace that is written with the set's XML form and expected when
            // that form is read.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/ProjectTeamDataSet/";
            // InitClass itself declares no keys or unique columns for this check to enforce.
            this.EnforceConstraints = true;
            // The full schema is serialized along with the data.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableProjectTeam = new ProjectTeamDataTable();
            // The table must be in Tables, not only in the field, so that InitVars and
            // serialization can find it by name.
            base.Tables.Add(this.tableProjectTeam);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ProjectTeamDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// These column references are used by the row accessors; InitClass creates them and
            /// InitVars binds them again after Clone.
            /// </summary>
            private global::System.Data.DataColumn columnRES_UID;
            
            private global::System.Data.DataColumn columnRES_NAME;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectTeamDataTable() {
                // The name is set before InitClass because the set's InitVars finds this table by
                // the name ProjectTeam.
                this.TableName = "ProjectTeam";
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
                    // Rows.Count includes rows that are marked deleted until their changes are
                    // accepted.
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectTeamRow this[int index] {
                get {
                    // The cast holds because NewRowFromBuilder builds every row as a
                    // ProjectTeamRow; an index outside 0 to Count-1 throws from Rows.
                    return ((ProjectTeamRow)(this.Rows[index]));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddProjectTeamRow(ProjectTeamRow row) {
                // Pass a row from NewProjectTeamRow; Rows.Add rejects a row that already belongs
                // to a table.
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                // Rows come back typed as object, so a foreach loop must declare ProjectTeamRow to
                // get the typed accessors.
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                ProjectTeamDataTable cln = ((ProjectTeamDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                // Base methods such as Clone call this, so the copy they make is a
                // ProjectTeamDataTable and the cast in Clone holds.
                return new ProjectTeamDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                // If a column is absent, its lookup gives null, and the row accessor that indexes
                // by that column then fails.
                this.columnRES_UID = base.Columns["RES_UID"];
                this.columnRES_NAME = base.Columns["RES_NAME"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // Neither column disallows nulls, so a cell can hold DBNull; the row getters turn
                // that case into a StrongTypingException.
                this.columnRES_UID = new global::System.Data.DataColumn("RES_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_UID);
                this.columnRES_NAME = new global::System.Data.DataColumn("RES_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_NAME);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectTeamRow NewProjectTeamRow() {
                // NewRow goes through NewRowFromBuilder. The row stays detached until it is passed
                // to AddProjectTeamRow.
                return ((ProjectTeamRow)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ProjectTeamRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                // The base uses this type when it creates typed row arrays.
                return typeof(ProjectTeamRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ProjectTeamRow : global::System.Data.DataRow {
            
            private ProjectTeamDataTable tableProjectTeam;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ProjectTeamRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The builder has already tied the row to this table, so Table is set and the cast
                // holds.
                this.tableProjectTeam = ((ProjectTeamDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid RES_UID {
                get {
                    try {
                        // A cell that was never written, or that holds DBNull, fails the cast to
                        // Guid; the error is rethrown naming the column.
                        return ((global::System.Guid)(this[this.tableProjectTeam.RES_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'RES_UID\' in table \'ProjectTeam\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjectTeam.RES_UIDColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string RES_NAME {
                get {
                    try {
                        // DBNull fails the string cast as well, so a missing name raises
                        // StrongTypingException and never comes back as null.
                        return ((string)(this[this.tableProjectTeam.RES_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'RES_NAME\' in table \'ProjectTeam\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjectTeam.RES_NAMEColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
