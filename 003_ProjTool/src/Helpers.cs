/*
 * Helpers for a Project Server client. A WssInterop proxy subclass adds impersonation headers to
 * each outgoing request while a static context string is set. Timesheet helpers list a resource's
 * timesheets for a date range, read each one and pick out the lines for one project and task. A
 * certificate policy asks the user about flawed server certificates and remembers the ones
 * accepted, keyed by host and hash. SetImpersonationContext must run before the proxy calls it
 * should affect, and ClearImpersonationContext after them, because the context is shared static
 * state.
 */
using ProjTool.WssInteropWebSvc;
using ProjTool.TimeSheetWebSvc;
using ProjTool.ResourceWebSvc;
using System;
using System.Collections.Generic;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using System.Net;
using System.Security.Principal;
using Microsoft.Office.Project.Server.Library;
using System.Linq;

namespace ProjTool
{
    public class ResUsage
    {
        public string name1;
        public string name2;
    }

    namespace Utils
    {

        [System.Diagnostics.DebuggerStepThroughAttribute()]
        public class WorkSpaceDerived : WssInterop
        {
            /// <summary>
            /// Static, so every WorkSpaceDerived instance shares it. An empty value means requests
            /// go out without impersonation headers.
            /// </summary>
            private static string ContextString = String.Empty;

            /// <summary>
            /// The SOAP base class calls this for each request, so the context in force at call
            /// time decides which headers are sent.
            /// </summary>
            protected override System.Net.WebRequest GetWebRequest(System.Uri uri)
            {
                System.Net.WebRequest request = base.GetWebRequest(uri);

                if (ContextString != String.Empty)
                {
                    // Both lines make the request authenticate as the Windows account running the
                    // process.
                    request.UseDefaultCredentials = true;

                    request.Credentials = CredentialCache.DefaultNetworkCredentials;

                    // The serialized context travels in a custom header. ForwardFrom names the PSI
                    // endpoint path the request is attributed to.
                    request.Headers.Add("PjAuth", ContextString);
                    request.Headers.Add("ForwardFrom", "/_vti_bin/psi/pwa.asmx");
                    // Sends credentials with the first request instead of waiting for a challenge.
                    request.PreAuthenticate = true;
                }

                return request;
            }

            public static void ClearImpersonationContext()
            {
                ContextString = String.Empty;
            }

            /// <summary>
            /// The context is serialized once here and reused by all later requests until it is
            /// cleared or set again.
            /// </summary>
            public static void SetImpersonationContext(bool isWindowsUser, string userNTAccount, Guid userGuid, Guid trackingGuid, Guid siteId, string lcid)
            {

                ContextString = GetImpersonationContext(isWindowsUser, userNTAccount, userGuid, trackingGuid, siteId, lcid);

            }


            /// <summary>
            /// Wraps the arguments in a PSContextInfo and returns the library's string
            /// serialization of it.
            /// </summary>
            private static string GetImpersonationContext(bool isWindowsUser, string userNTAccount, Guid userGuid, Guid trackingGuid, Guid siteId, string lcid)
            {
                PSContextInfo psContext = new PSContextInfo(isWindowsUser, userNTAccount, userGuid, trackingGuid, siteId, lcid);

                return PSContextInfo.SerializeToString(psContext);
            }
        }
    }




    /// <summary>
    /// Class containing methods to get timesheet lines
    /// </summary>
    class TimeSheetUtils
    {
        public TimeSheetUtils()
        {

        }

        /// <summary>
        /// Gets all the in progress time sheets for the current logged in user
        /// basically time sheets in saved status
        /// </summary>
        /// <param name="timesheet">instance of the time sheet webservice </param>
        /// <param name="resource">instance of the time resource webservice </param>
        /// <param name="resUid"> user guid</param>
        /// <returns> Timesheet List DataSet that contains the list of
        /// timesheets for the current logged in user</returns>
        public TimesheetListDataSet GetMyTimeSheetsInProgress(TimeSheet timesheet, Resource resource, DateTime startDate, DateTime finishDate, out Guid resUid)
        {

            //Get the ListSelect value
            int listSelectValue = 65;
            // The out parameter takes the current user's uid from the resource service, so the
            // list always belongs to the caller.
            resUid = resource.GetCurrentUserUid();

            //Get the time sheet list dataset
            TimesheetListDataSet timesheetList = timesheet.ReadTimesheetList(resUid, startDate, finishDate, listSelectValue);
            // Returned unfiltered. Callers see every timesheet the list value selects in the
            // range.
            return timesheetList;
        }


    }




    /// <summary>
    /// The static fields are created once when the type is first used.
    /// </summary>
    public static class AdeptTimeSheet
    {
        /// <summary>
        /// The Time sheet service client.
        /// </summary>
        private static TimeSheet timesheet = new TimeSheet();

        /// <summary>
        /// The resource service client.
        /// </summary>
        private static Resource resource = new Resource();

        /// <summary>
        /// The time sheet utilities.
        /// </summary>
        private static TimeSheetUtils timeSheetUtils = new TimeSheetUtils();

        /// <summary>
        /// Method responsible for reading the timesheet line data
        /// of a task that is in progress   
        /// </summary>
        public static List<TimesheetDataSet.LinesRow[]> ApprovedPWAData(string ResUID, string projGuid, string taskGuid, DateTime startDate, DateTime finishDate)
        {
            // Collects one array per timesheet that has matching lines. It stays empty when
            // nothing matches or when the outer read fails.
            List<TimesheetDataSet.LinesRow[]> line = new List<TimesheetDataSet.LinesRow[]>();
            try
            {
                TimesheetListDataSet timesheetList = null;

                //Get the ListSelect value
                int listSelectValue = (int)TimesheetEnum.ListSelect.Approved;

                //Get the time sheet list dataset
                Guid resUid = new Guid(ResUID);
                // A ResUID that is not a GUID makes the constructor throw before this call. The
                // outer catch shows the message and the empty list is returned.
                timesheetList = Program.timesheet.ReadTimesheetList(resUid, startDate, finishDate, listSelectValue);

                //Iter thru the timesheet list
                for (int i = 0; i < timesheetList.Timesheets.Count; i++)
                {
                    // Errors in one timesheet are shown and the loop moves on to the next, so a
                    // single bad sheet doesn't stop the scan.
                    try
                    {
                        if (timesheetList.Timesheets[i].TS_UID != null)
                        {
                            Guid timeSheetUID = timesheetList.Timesheets[i].TS_UID;
                            TimesheetDataSet tsDataSet = Program.timesheet.ReadTimesheet(timeSheetUID);


                            TimesheetDataSet.LinesDataTable linesTable = tsDataSet.Lines;
                            // DataTable.Select builds a filter expression with both GUIDs quoted.
                            // It returns DataRow[], which is cast to the typed row array.
                            TimesheetDataSet.LinesRow[] timeSheetLines = (TimesheetDataSet.LinesRow[])(linesTable.Select("PROJ_UID='" + projGuid + "' and TASK_UID='" + taskGuid + "'"));
                            // Timesheets without matching lines add nothing, so the list can be
                            // shorter than the number of timesheets.
                            if (timeSheetLines.Length > 0)
                            {
                                line.Add(timeSheetLines);
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                    }

                }//End for
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }

            return line;
        }

        /// <summary>
        /// mehod responsible for checking the timesheet
        /// lines data of tasks that are in review and approval mode
        /// i.e. only for status updated and status approved 
        /// </summary>
        public static bool ReadReviewedTimeSheet(string ResUID,string projGuid,string taskGuid, DateTime startDate, DateTime finishDate,ref decimal TotalActHours)
        {
            // Reset first so that a false result always leaves TotalActHours at zero.
            TotalActHours = 0;
            bool read = false;
            try
            {
                TimesheetListDataSet timesheetList = null;

                //Get the ListSelect value
                int listSelectValue = 31;
                //Get the time sheet list dataset
                Guid resUid = new Guid(ResUID);
                // Same read pattern as ApprovedPWAData, with a different list selection value.
                timesheetList = Program.timesheet.ReadTimesheetList(resUid, startDate, finishDate, listSelectValue);

                //Iter thru the timesheet list
                for (int i = 0; i < timesheetList.Timesheets.Count; i++)
                {
                    try
                    {
                        if (timesheetList.Timesheets[i].TS_UID != null)
                        {
                            Guid timeSheetUID = timesheetList.Timesheets[i].TS_UID;
                            TimesheetDataSet tsDataSet = Program.timesheet.ReadTimesheet(timeSheetUID);


                            TimesheetDataSet.LinesDataTable linesTable = tsDataSet.Lines;
                            
                            // Iterate thru the lines table to map the tesk guid in the ts lines

                            TimesheetDataSet.LinesRow[] timeSheetLines = (TimesheetDataSet.LinesRow[])(linesTable.Select("PROJ_UID='" + projGuid + "' and TASK_UID='" + taskGuid + "'"));
                            if (timeSheetLines.Length > 0)
                            {
                                // Only the first matching row of each timesheet is checked. Rows
                                // with a zero sum are skipped and the search goes on to the next
                                // timesheet.
                                if (timeSheetLines[0].TS_LINE_ACT_SUM_VALUE > 0)
                                {
                                    // Decimal division keeps fractions. For example, 480000 /
                                    // 60000 gives 8 and 90000 / 60000 gives 1.5.
                                    TotalActHours = timeSheetLines[0].TS_LINE_ACT_SUM_VALUE / 60000;
                                    read = true;
                          
                                    // Stops at the first timesheet with a positive value, so the
                                    // result is that one line's value, not a total across
                                    // timesheets.
                                    return read;
                                }

                            }
                        }//End if
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                    }//End try-catch

                }//End for
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }//End try - catch


            //Return
            return read;
        }
    }



    /// <summary>
    /// Used as an ICertificatePolicy. CheckValidationResult decides for each connection whether a
    /// certificate problem is ignored.
    /// </summary>
    public class MyCertificateValidation : ICertificatePolicy
    {
         /// <summary>
         /// Names shown to the user for known problem codes, looked up by casting the code to this
         /// enum.
         /// </summary>
         public enum CertificateProblem : long
	{
		CertEXPIRED = 0x800B0101,
		CertVALIDITYPERIODNESTING = 0x800B0102,
		CertROLE = 0x800B0103,
		CertPATHLENCONST = 0x800B0104,
		CertCRITICAL = 0x800B0105,
		CertPURPOSE = 0x800B0106,
		CertISSUERCHAINING = 0x800B0107,
		CertMALFORMED = 0x800B0108,
		CertUNTRUSTEDROOT = 0x800B0109,
		CertCHAINING = 0x800B010A,
		CertREVOKED = 0x800B010C,
		CertUNTRUSTEDTESTROOT = 0x800B010D,
		CertREVOCATION_FAILURE = 0x800B010E,
		CertCN_NO_MATCH = 0x800B010F,
		CertWRONG_USAGE = 0x800B0110,
		CertUNTRUSTEDCA = 0x800B0112
	}

        /// <summary>
        /// When true, any problem is accepted without a prompt.
        /// </summary>
        public static bool CheckDefaultValidate;
        /// <summary>
        /// Shared by all instances and locked on each access, because validation callbacks can run
        /// on different threads. Keys have the form host|certificate hash.
        /// </summary>
        private static readonly HashSet<string> acceptedCertificates = new HashSet<string>();
        public bool CheckValidationResult(ServicePoint sp, X509Certificate cert, WebRequest request, int problem)
        {
            // A problem code of zero means no problem was found.
            if (problem == 0) return true;

            if (CheckDefaultValidate) return true;

            // The key is null when no certificate is given. In that case the user is asked each
            // time and the answer is not stored.
            string certKey = GetCertificateKey(cert, request);
            if (certKey != null)
            {
                lock (acceptedCertificates)
                {
                    if (acceptedCertificates.Contains(certKey)) return true;
                }
            }

            string strMessage = "Warning : The server may have an invalid certificate" +
                "\n" + "Problem Description : " + GetProblemMessage((CertificateProblem)problem) + "\n" + "Do you want to continue...";

            // A modal Yes/No dialog titled with the product name. The caller blocks until the user
            // answers.
            DialogResult DR = MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.YesNo);
            if (DR == DialogResult.Yes)
            {
                if (certKey != null)
                {
                    lock (acceptedCertificates)
                    {
                        // Once accepted, the same certificate on the same host is let through
                        // later without asking again.
                        acceptedCertificates.Add(certKey);
                    }
                }
                return true;
            }

            return false;
        }
        private static string GetCertificateKey(X509Certificate cert, WebRequest request)
        {
            if (cert == null) return null;
            // If there is no request or URI, the host part is empty and the key is just "|" plus
            // the hash.
            string host = (request != null && request.RequestUri != null) ? request.RequestUri.Host : String.Empty;
            // The host is lowercased, so "PWA01" and "pwa01" share one entry, e.g. "pwa01|"
            // followed by the hex hash.
            return host.ToLowerInvariant() + "|" + cert.GetCertHashString();
        }
        private string GetProblemMessage(CertificateProblem Problem)
        {
            string strProblem = "";
            // Enum.GetName returns null when no member has that value, which falls back to the
            // generic text below.
            string strName = Enum.GetName(typeof(CertificateProblem), Problem);
            if (strName != null) strProblem += strName;
            else strProblem = "Unknown Certificate Problem";

            return strProblem;
        }
    }

  
 
}
