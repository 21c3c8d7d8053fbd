/*
 * Checks ProjTool rules that need no server: URL port handling, round-tripping a timesheet DataSet
 * through XML, formatting PSI SOAP faults, and the certificate policy. Tests that change Program's
 * static URL or flags restore them in finally blocks. This matters because those statics are
 * shared with every other test collection.
 */
using System;
using System.IO;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;
using ProjTool;
using ProjTool.TimeSheetWebSvc;
using Xunit;

namespace ProjTool.Tests
{
    /// <summary>Runs alone, as it briefly changes Program's shared server URL.</summary>
    [CollectionDefinition("Rules", DisableParallelization = true)]
    public class RulesCollection { }

    /// <summary>ProjTool's own rules that need no server.</summary>
    [Collection("Rules")]
    public class RulesTests
    {
        [Fact]
        public void SetPortforWindows_WritesThePortForWindowsLogins_AndRepointsTheClients()
        {
            // SetPortforWindows overwrites Program.ProjectServerUrl, so the old value is saved
            // here and written back in finally.
            string url = Program.ProjectServerUrl;
            try
            {
                Program.IsWindowsAuth = true;
                // With Windows auth, a URL without a port gets an explicit :80. In both modes a
                // trailing slash is appended.
                Assert.Equal("http://srv:80/pwa/", Program.SetPortforWindows("http://srv/pwa"));
                Program.IsWindowsAuth = false;
                Assert.Equal("http://srv/pwa/", Program.SetPortforWindows("http://srv/pwa"));
                // An explicit port is kept as given, and the timesheet client's Url becomes that
                // base plus the PSI TimeSheet path, which shows the clients are repointed.
                Program.SetPortforWindows("http://srv:8000/pwa");
                Assert.Equal("http://srv:8000/pwa/_vti_bin/psi/TimeSheet.asmx", Program.timesheet.Url);
            }
            finally
            {
                Program.IsWindowsAuth = false;
                Program.ProjectServerUrl = url;
            }
        }

        [Fact]
        public void TimesheetDataSet_ComesBackThroughXmlSerializer_WithTypedRows()
        {
            var sheet = new TimesheetDataSet();
            var header = sheet.Headers.NewHeadersRow();
            header.RES_UID = Guid.NewGuid();
            header[sheet.Headers.TS_UIDColumn] = Guid.NewGuid();
            sheet.Headers.AddHeadersRow(header);
            var line = sheet.Lines.NewLinesRow();
            line.TS_LINE_UID = Guid.NewGuid();
            // Copying the header's TS_UID into the line is what lets lines[0].HeadersRow find the
            // header after the round trip.
            line.TS_UID = (Guid)header[sheet.Headers.TS_UIDColumn];
            line.PROJ_UID = new Guid("6f1e2c3a-0001-4000-8000-000000000001");
            line.TASK_UID = new Guid("6f1e2c3a-1001-4000-8000-000000000002");
            sheet.Lines.AddLinesRow(line);
            var actual = sheet.Actuals.NewActualsRow();
            // The shared TS_LINE_UID links the actual to the line, so GetActualsRows returns it.
            actual.TS_LINE_UID = line.TS_LINE_UID;
            actual.TS_ACT_VALUE = 480000;
            sheet.Actuals.AddActualsRow(actual);

            var serializer = new XmlSerializer(typeof(TimesheetDataSet));
            var text = new StringWriter();
            serializer.Serialize(text, sheet);
            var read = (TimesheetDataSet)serializer.Deserialize(new StringReader(text.ToString()));

            // The cast AdeptTimeSheet.ApprovedPWAData makes on its Select.
            var lines = (TimesheetDataSet.LinesRow[])read.Lines.Select("PROJ_UID='6f1e2c3a-0001-4000-8000-000000000001' and TASK_UID='6f1e2c3a-1001-4000-8000-000000000002'");
            Assert.Single(lines);
            Assert.Equal(480000m, lines[0].GetActualsRows()[0].TS_ACT_VALUE);
            Assert.Equal(header.RES_UID, lines[0].HeadersRow.RES_UID);
        }

        [Fact]
        public void CatchSoapException_AddsEachPsiErrorOfTheDetail()
        {
            var doc = new XmlDocument();
            // The detail holds one error element. The expected text is the fault message, then
            // CRLF and "Error id: name" for that error.
            doc.LoadXml("<detail><errinfo><general><class name='Project'><error id='1030' name='ProjectNotFound'/></class></general></errinfo></detail>");
            var fault = new SoapException("ProjectServerError(s)", SoapException.ServerFaultCode, "", doc.DocumentElement);

            Assert.Equal("ProjectServerError(s)\r\nError 1030: ProjectNotFound", Program.CatchSoapException(fault));
        }

        [Fact]
        public void MyCertificateValidation_AcceptsWithoutAsking_WhenNoProblemOrDefaultValidate()
        {
            var policy = new MyCertificateValidation();
            // A problem code of zero is accepted without any prompt.
            Assert.True(policy.CheckValidationResult(null, null, null, 0));
            MyCertificateValidation.CheckDefaultValidate = true;
            try
            {
                // With CheckDefaultValidate set, a nonzero code is also accepted. The finally
                // block resets the static flag so other tests see false.
                Assert.True(policy.CheckValidationResult(null, null, null, unchecked((int)0x800B0101)));
            }
            finally
            {
                MyCertificateValidation.CheckDefaultValidate = false;
            }
        }
    }
}
