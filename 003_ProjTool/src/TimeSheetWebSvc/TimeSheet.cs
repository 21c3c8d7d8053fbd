#pragma warning disable 1591

namespace ProjTool.TimeSheetWebSvc {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="TimeSheetSoap", Namespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/")]
    public class TimeSheet : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback ReadTimesheetListOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadTimesheetByPeriodOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadTimesheetApproversOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadResourceLateTimesheetsOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadLateTimesheetsOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueDeleteTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueSubmitTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueReviewTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueRecallTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueUpdateTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback ApproveNonProjectTimeOperationCompleted;
        
        private System.Threading.SendOrPostCallback PrepareTimesheetLineOperationCompleted;
        
        private System.Threading.SendOrPostCallback CreateTimesheetOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadTimesheetsPendingApprovalOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadReviewedTimesheetsOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReadTimesheetsToAdjustOperationCompleted;
        
        private System.Threading.SendOrPostCallback QueueCleanUpTimesheetsOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        public TimeSheet() {
            this.Url = global::ProjTool.Properties.Settings.Default.ProjTool_TimesheetWebSvc_TimeSheet;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public event ReadTimesheetListCompletedEventHandler ReadTimesheetListCompleted;
        
        public event ReadTimesheetByPeriodCompletedEventHandler ReadTimesheetByPeriodCompleted;
        
        public event ReadTimesheetCompletedEventHandler ReadTimesheetCompleted;
        
        public event ReadTimesheetApproversCompletedEventHandler ReadTimesheetApproversCompleted;
        
        public event ReadResourceLateTimesheetsCompletedEventHandler ReadResourceLateTimesheetsCompleted;
        
        public event ReadLateTimesheetsCompletedEventHandler ReadLateTimesheetsCompleted;
        
        public event QueueDeleteTimesheetCompletedEventHandler QueueDeleteTimesheetCompleted;
        
        public event QueueSubmitTimesheetCompletedEventHandler QueueSubmitTimesheetCompleted;
        
        public event QueueReviewTimesheetCompletedEventHandler QueueReviewTimesheetCompleted;
        
        public event QueueRecallTimesheetCompletedEventHandler QueueRecallTimesheetCompleted;
        
        public event QueueUpdateTimesheetCompletedEventHandler QueueUpdateTimesheetCompleted;
        
        public event ApproveNonProjectTimeCompletedEventHandler ApproveNonProjectTimeCompleted;
        
        public event PrepareTimesheetLineCompletedEventHandler PrepareTimesheetLineCompleted;
        
        public event CreateTimesheetCompletedEventHandler CreateTimesheetCompleted;
        
        public event ReadTimesheetsPendingApprovalCompletedEventHandler ReadTimesheetsPendingApprovalCompleted;
        
        public event ReadReviewedTimesheetsCompletedEventHandler ReadReviewedTimesheetsCompleted;
        
        public event ReadTimesheetsToAdjustCompletedEventHandler ReadTimesheetsToAdjustCompleted;
        
        public event QueueCleanUpTimesheetsCompletedEventHandler QueueCleanUpTimesheetsCompleted;
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheetList", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadTimesheetList(System.Guid resUID, System.DateTime startDate, System.DateTime finishDate, int select) {
            object[] results = this.Invoke("ReadTimesheetList", new object[] {
                        resUID,
                        startDate,
                        finishDate,
                        select});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadTimesheetListAsync(System.Guid resUID, System.DateTime startDate, System.DateTime finishDate, int select) {
            this.ReadTimesheetListAsync(resUID, startDate, finishDate, select, null);
        }
        
        public void ReadTimesheetListAsync(System.Guid resUID, System.DateTime startDate, System.DateTime finishDate, int select, object userState) {
            if ((this.ReadTimesheetListOperationCompleted == null)) {
                this.ReadTimesheetListOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetListOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheetList", new object[] {
                        resUID,
                        startDate,
                        finishDate,
                        select}, this.ReadTimesheetListOperationCompleted, userState);
        }
        
        private void OnReadTimesheetListOperationCompleted(object arg) {
            if ((this.ReadTimesheetListCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetListCompleted(this, new ReadTimesheetListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheetByPeriod", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetDataSet ReadTimesheetByPeriod(System.Guid resUID, System.Guid periodUID, Navigation select) {
            object[] results = this.Invoke("ReadTimesheetByPeriod", new object[] {
                        resUID,
                        periodUID,
                        select});
            return ((TimesheetDataSet)(results[0]));
        }
        
        public void ReadTimesheetByPeriodAsync(System.Guid resUID, System.Guid periodUID, Navigation select) {
            this.ReadTimesheetByPeriodAsync(resUID, periodUID, select, null);
        }
        
        public void ReadTimesheetByPeriodAsync(System.Guid resUID, System.Guid periodUID, Navigation select, object userState) {
            if ((this.ReadTimesheetByPeriodOperationCompleted == null)) {
                this.ReadTimesheetByPeriodOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetByPeriodOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheetByPeriod", new object[] {
                        resUID,
                        periodUID,
                        select}, this.ReadTimesheetByPeriodOperationCompleted, userState);
        }
        
        private void OnReadTimesheetByPeriodOperationCompleted(object arg) {
            if ((this.ReadTimesheetByPeriodCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetByPeriodCompleted(this, new ReadTimesheetByPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetDataSet ReadTimesheet(System.Guid tsUID) {
            object[] results = this.Invoke("ReadTimesheet", new object[] {
                        tsUID});
            return ((TimesheetDataSet)(results[0]));
        }
        
        public void ReadTimesheetAsync(System.Guid tsUID) {
            this.ReadTimesheetAsync(tsUID, null);
        }
        
        public void ReadTimesheetAsync(System.Guid tsUID, object userState) {
            if ((this.ReadTimesheetOperationCompleted == null)) {
                this.ReadTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheet", new object[] {
                        tsUID}, this.ReadTimesheetOperationCompleted, userState);
        }
        
        private void OnReadTimesheetOperationCompleted(object arg) {
            if ((this.ReadTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetCompleted(this, new ReadTimesheetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheetApprovers", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public ResourceDataSet ReadTimesheetApprovers(System.Guid tsUID) {
            object[] results = this.Invoke("ReadTimesheetApprovers", new object[] {
                        tsUID});
            return ((ResourceDataSet)(results[0]));
        }
        
        public void ReadTimesheetApproversAsync(System.Guid tsUID) {
            this.ReadTimesheetApproversAsync(tsUID, null);
        }
        
        public void ReadTimesheetApproversAsync(System.Guid tsUID, object userState) {
            if ((this.ReadTimesheetApproversOperationCompleted == null)) {
                this.ReadTimesheetApproversOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetApproversOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheetApprovers", new object[] {
                        tsUID}, this.ReadTimesheetApproversOperationCompleted, userState);
        }
        
        private void OnReadTimesheetApproversOperationCompleted(object arg) {
            if ((this.ReadTimesheetApproversCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetApproversCompleted(this, new ReadTimesheetApproversCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadResou" +
            "rceLateTimesheets", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadResourceLateTimesheets(System.DateTime date) {
            object[] results = this.Invoke("ReadResourceLateTimesheets", new object[] {
                        date});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadResourceLateTimesheetsAsync(System.DateTime date) {
            this.ReadResourceLateTimesheetsAsync(date, null);
        }
        
        public void ReadResourceLateTimesheetsAsync(System.DateTime date, object userState) {
            if ((this.ReadResourceLateTimesheetsOperationCompleted == null)) {
                this.ReadResourceLateTimesheetsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadResourceLateTimesheetsOperationCompleted);
            }
            this.InvokeAsync("ReadResourceLateTimesheets", new object[] {
                        date}, this.ReadResourceLateTimesheetsOperationCompleted, userState);
        }
        
        private void OnReadResourceLateTimesheetsOperationCompleted(object arg) {
            if ((this.ReadResourceLateTimesheetsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadResourceLateTimesheetsCompleted(this, new ReadResourceLateTimesheetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadLateT" +
            "imesheets", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadLateTimesheets(System.DateTime date) {
            object[] results = this.Invoke("ReadLateTimesheets", new object[] {
                        date});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadLateTimesheetsAsync(System.DateTime date) {
            this.ReadLateTimesheetsAsync(date, null);
        }
        
        public void ReadLateTimesheetsAsync(System.DateTime date, object userState) {
            if ((this.ReadLateTimesheetsOperationCompleted == null)) {
                this.ReadLateTimesheetsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadLateTimesheetsOperationCompleted);
            }
            this.InvokeAsync("ReadLateTimesheets", new object[] {
                        date}, this.ReadLateTimesheetsOperationCompleted, userState);
        }
        
        private void OnReadLateTimesheetsOperationCompleted(object arg) {
            if ((this.ReadLateTimesheetsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadLateTimesheetsCompleted(this, new ReadLateTimesheetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueDele" +
            "teTimesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueDeleteTimesheet(System.Guid jobUID, System.Guid tsUID) {
            this.Invoke("QueueDeleteTimesheet", new object[] {
                        jobUID,
                        tsUID});
        }
        
        public void QueueDeleteTimesheetAsync(System.Guid jobUID, System.Guid tsUID) {
            this.QueueDeleteTimesheetAsync(jobUID, tsUID, null);
        }
        
        public void QueueDeleteTimesheetAsync(System.Guid jobUID, System.Guid tsUID, object userState) {
            if ((this.QueueDeleteTimesheetOperationCompleted == null)) {
                this.QueueDeleteTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueDeleteTimesheetOperationCompleted);
            }
            this.InvokeAsync("QueueDeleteTimesheet", new object[] {
                        jobUID,
                        tsUID}, this.QueueDeleteTimesheetOperationCompleted, userState);
        }
        
        private void OnQueueDeleteTimesheetOperationCompleted(object arg) {
            if ((this.QueueDeleteTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueDeleteTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueSubm" +
            "itTimesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueSubmitTimesheet(System.Guid jobUID, System.Guid tsUID, System.Guid approverUID, string comment) {
            this.Invoke("QueueSubmitTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        approverUID,
                        comment});
        }
        
        public void QueueSubmitTimesheetAsync(System.Guid jobUID, System.Guid tsUID, System.Guid approverUID, string comment) {
            this.QueueSubmitTimesheetAsync(jobUID, tsUID, approverUID, comment, null);
        }
        
        public void QueueSubmitTimesheetAsync(System.Guid jobUID, System.Guid tsUID, System.Guid approverUID, string comment, object userState) {
            if ((this.QueueSubmitTimesheetOperationCompleted == null)) {
                this.QueueSubmitTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueSubmitTimesheetOperationCompleted);
            }
            this.InvokeAsync("QueueSubmitTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        approverUID,
                        comment}, this.QueueSubmitTimesheetOperationCompleted, userState);
        }
        
        private void OnQueueSubmitTimesheetOperationCompleted(object arg) {
            if ((this.QueueSubmitTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueSubmitTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueRevi" +
            "ewTimesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueReviewTimesheet(System.Guid jobUID, System.Guid tsUID, System.Guid nextApproverUID, string comment, Action action) {
            this.Invoke("QueueReviewTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        nextApproverUID,
                        comment,
                        action});
        }
        
        public void QueueReviewTimesheetAsync(System.Guid jobUID, System.Guid tsUID, System.Guid nextApproverUID, string comment, Action action) {
            this.QueueReviewTimesheetAsync(jobUID, tsUID, nextApproverUID, comment, action, null);
        }
        
        public void QueueReviewTimesheetAsync(System.Guid jobUID, System.Guid tsUID, System.Guid nextApproverUID, string comment, Action action, object userState) {
            if ((this.QueueReviewTimesheetOperationCompleted == null)) {
                this.QueueReviewTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueReviewTimesheetOperationCompleted);
            }
            this.InvokeAsync("QueueReviewTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        nextApproverUID,
                        comment,
                        action}, this.QueueReviewTimesheetOperationCompleted, userState);
        }
        
        private void OnQueueReviewTimesheetOperationCompleted(object arg) {
            if ((this.QueueReviewTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueReviewTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueReca" +
            "llTimesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueRecallTimesheet(System.Guid jobUID, System.Guid tsUID) {
            this.Invoke("QueueRecallTimesheet", new object[] {
                        jobUID,
                        tsUID});
        }
        
        public void QueueRecallTimesheetAsync(System.Guid jobUID, System.Guid tsUID) {
            this.QueueRecallTimesheetAsync(jobUID, tsUID, null);
        }
        
        public void QueueRecallTimesheetAsync(System.Guid jobUID, System.Guid tsUID, object userState) {
            if ((this.QueueRecallTimesheetOperationCompleted == null)) {
                this.QueueRecallTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueRecallTimesheetOperationCompleted);
            }
            this.InvokeAsync("QueueRecallTimesheet", new object[] {
                        jobUID,
                        tsUID}, this.QueueRecallTimesheetOperationCompleted, userState);
        }
        
        private void OnQueueRecallTimesheetOperationCompleted(object arg) {
            if ((this.QueueRecallTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueRecallTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueUpda" +
            "teTimesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueUpdateTimesheet(System.Guid jobUID, System.Guid tsUID, TimesheetDataSet dsDelta) {
            this.Invoke("QueueUpdateTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        dsDelta});
        }
        
        public void QueueUpdateTimesheetAsync(System.Guid jobUID, System.Guid tsUID, TimesheetDataSet dsDelta) {
            this.QueueUpdateTimesheetAsync(jobUID, tsUID, dsDelta, null);
        }
        
        public void QueueUpdateTimesheetAsync(System.Guid jobUID, System.Guid tsUID, TimesheetDataSet dsDelta, object userState) {
            if ((this.QueueUpdateTimesheetOperationCompleted == null)) {
                this.QueueUpdateTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueUpdateTimesheetOperationCompleted);
            }
            this.InvokeAsync("QueueUpdateTimesheet", new object[] {
                        jobUID,
                        tsUID,
                        dsDelta}, this.QueueUpdateTimesheetOperationCompleted, userState);
        }
        
        private void OnQueueUpdateTimesheetOperationCompleted(object arg) {
            if ((this.QueueUpdateTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueUpdateTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ApproveNo" +
            "nProjectTime", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ApproveNonProjectTime(System.Guid[] approvedTimesheetLines, System.Guid[] rejectedTimesheetLines) {
            this.Invoke("ApproveNonProjectTime", new object[] {
                        approvedTimesheetLines,
                        rejectedTimesheetLines});
        }
        
        public void ApproveNonProjectTimeAsync(System.Guid[] approvedTimesheetLines, System.Guid[] rejectedTimesheetLines) {
            this.ApproveNonProjectTimeAsync(approvedTimesheetLines, rejectedTimesheetLines, null);
        }
        
        public void ApproveNonProjectTimeAsync(System.Guid[] approvedTimesheetLines, System.Guid[] rejectedTimesheetLines, object userState) {
            if ((this.ApproveNonProjectTimeOperationCompleted == null)) {
                this.ApproveNonProjectTimeOperationCompleted = new System.Threading.SendOrPostCallback(this.OnApproveNonProjectTimeOperationCompleted);
            }
            this.InvokeAsync("ApproveNonProjectTime", new object[] {
                        approvedTimesheetLines,
                        rejectedTimesheetLines}, this.ApproveNonProjectTimeOperationCompleted, userState);
        }
        
        private void OnApproveNonProjectTimeOperationCompleted(object arg) {
            if ((this.ApproveNonProjectTimeCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ApproveNonProjectTimeCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/PrepareT" +
            "imesheetLine", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void PrepareTimesheetLine(System.Guid tsUID, ref TimesheetDataSet dsDelta, System.Guid[] tlsNeedFill) {
            object[] results = this.Invoke("PrepareTimesheetLine", new object[] {
                        tsUID,
                        dsDelta,
                        tlsNeedFill});
            dsDelta = ((TimesheetDataSet)(results[0]));
        }
        
        public void PrepareTimesheetLineAsync(System.Guid tsUID, TimesheetDataSet dsDelta, System.Guid[] tlsNeedFill) {
            this.PrepareTimesheetLineAsync(tsUID, dsDelta, tlsNeedFill, null);
        }
        
        public void PrepareTimesheetLineAsync(System.Guid tsUID, TimesheetDataSet dsDelta, System.Guid[] tlsNeedFill, object userState) {
            if ((this.PrepareTimesheetLineOperationCompleted == null)) {
                this.PrepareTimesheetLineOperationCompleted = new System.Threading.SendOrPostCallback(this.OnPrepareTimesheetLineOperationCompleted);
            }
            this.InvokeAsync("PrepareTimesheetLine", new object[] {
                        tsUID,
                        dsDelta,
                        tlsNeedFill}, this.PrepareTimesheetLineOperationCompleted, userState);
        }
        
        private void OnPrepareTimesheetLineOperationCompleted(object arg) {
            if ((this.PrepareTimesheetLineCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.PrepareTimesheetLineCompleted(this, new PrepareTimesheetLineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/CreateTi" +
            "mesheet", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CreateTimesheet(TimesheetDataSet dsDelta, PreloadType preloadType) {
            this.Invoke("CreateTimesheet", new object[] {
                        dsDelta,
                        preloadType});
        }
        
        public void CreateTimesheetAsync(TimesheetDataSet dsDelta, PreloadType preloadType) {
            this.CreateTimesheetAsync(dsDelta, preloadType, null);
        }
        
        public void CreateTimesheetAsync(TimesheetDataSet dsDelta, PreloadType preloadType, object userState) {
            if ((this.CreateTimesheetOperationCompleted == null)) {
                this.CreateTimesheetOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCreateTimesheetOperationCompleted);
            }
            this.InvokeAsync("CreateTimesheet", new object[] {
                        dsDelta,
                        preloadType}, this.CreateTimesheetOperationCompleted, userState);
        }
        
        private void OnCreateTimesheetOperationCompleted(object arg) {
            if ((this.CreateTimesheetCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CreateTimesheetCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheetsPendingApproval", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadTimesheetsPendingApproval(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            object[] results = this.Invoke("ReadTimesheetsPendingApproval", new object[] {
                        start,
                        finish,
                        resUIDs});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadTimesheetsPendingApprovalAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            this.ReadTimesheetsPendingApprovalAsync(start, finish, resUIDs, null);
        }
        
        public void ReadTimesheetsPendingApprovalAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs, object userState) {
            if ((this.ReadTimesheetsPendingApprovalOperationCompleted == null)) {
                this.ReadTimesheetsPendingApprovalOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetsPendingApprovalOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheetsPendingApproval", new object[] {
                        start,
                        finish,
                        resUIDs}, this.ReadTimesheetsPendingApprovalOperationCompleted, userState);
        }
        
        private void OnReadTimesheetsPendingApprovalOperationCompleted(object arg) {
            if ((this.ReadTimesheetsPendingApprovalCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetsPendingApprovalCompleted(this, new ReadTimesheetsPendingApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadRevi" +
            "ewedTimesheets", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadReviewedTimesheets(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            object[] results = this.Invoke("ReadReviewedTimesheets", new object[] {
                        start,
                        finish,
                        resUIDs});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadReviewedTimesheetsAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            this.ReadReviewedTimesheetsAsync(start, finish, resUIDs, null);
        }
        
        public void ReadReviewedTimesheetsAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs, object userState) {
            if ((this.ReadReviewedTimesheetsOperationCompleted == null)) {
                this.ReadReviewedTimesheetsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadReviewedTimesheetsOperationCompleted);
            }
            this.InvokeAsync("ReadReviewedTimesheets", new object[] {
                        start,
                        finish,
                        resUIDs}, this.ReadReviewedTimesheetsOperationCompleted, userState);
        }
        
        private void OnReadReviewedTimesheetsOperationCompleted(object arg) {
            if ((this.ReadReviewedTimesheetsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadReviewedTimesheetsCompleted(this, new ReadReviewedTimesheetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/ReadTime" +
            "sheetsToAdjust", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public TimesheetListDataSet ReadTimesheetsToAdjust(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            object[] results = this.Invoke("ReadTimesheetsToAdjust", new object[] {
                        start,
                        finish,
                        resUIDs});
            return ((TimesheetListDataSet)(results[0]));
        }
        
        public void ReadTimesheetsToAdjustAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs) {
            this.ReadTimesheetsToAdjustAsync(start, finish, resUIDs, null);
        }
        
        public void ReadTimesheetsToAdjustAsync(System.DateTime start, System.DateTime finish, System.Guid[] resUIDs, object userState) {
            if ((this.ReadTimesheetsToAdjustOperationCompleted == null)) {
                this.ReadTimesheetsToAdjustOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReadTimesheetsToAdjustOperationCompleted);
            }
            this.InvokeAsync("ReadTimesheetsToAdjust", new object[] {
                        start,
                        finish,
                        resUIDs}, this.ReadTimesheetsToAdjustOperationCompleted, userState);
        }
        
        private void OnReadTimesheetsToAdjustOperationCompleted(object arg) {
            if ((this.ReadTimesheetsToAdjustCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReadTimesheetsToAdjustCompleted(this, new ReadTimesheetsToAdjustCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/QueueClea" +
            "nUpTimesheets", RequestNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", ResponseNamespace="http://schemas.microsoft.com/office/project/server/webservices/TimeSheet/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void QueueCleanUpTimesheets(System.DateTime start, System.DateTime finish) {
            this.Invoke("QueueCleanUpTimesheets", new object[] {
                        start,
                        finish});
        }
        
        public void QueueCleanUpTimesheetsAsync(System.DateTime start, System.DateTime finish) {
            this.QueueCleanUpTimesheetsAsync(start, finish, null);
        }
        
        public void QueueCleanUpTimesheetsAsync(System.DateTime start, System.DateTime finish, object userState) {
            if ((this.QueueCleanUpTimesheetsOperationCompleted == null)) {
                this.QueueCleanUpTimesheetsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnQueueCleanUpTimesheetsOperationCompleted);
            }
            this.InvokeAsync("QueueCleanUpTimesheets", new object[] {
                        start,
                        finish}, this.QueueCleanUpTimesheetsOperationCompleted, userState);
        }
        
        private void OnQueueCleanUpTimesheetsOperationCompleted(object arg) {
            if ((this.QueueCleanUpTimesheetsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.QueueCleanUpTimesheetsCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}

#pragma warning restore 1591
