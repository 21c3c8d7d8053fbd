// Stand-in for Microsoft.Office.Project.Server.Library (Project Server 2007), which no registry serves:
// only PSContextInfo and TimesheetEnum.ListSelect, the members ProjTool's Helpers.cs uses.
using System;
using System.IO;
using System.Xml.Serialization;

namespace Microsoft.Office.Project.Server.Library
{
    public class PSContextInfo
    {
        public bool IsWindowsUser;
        public string UserName;
        public Guid UserGuid;
        public Guid TrackingGuid;
        public Guid SiteGuid;
        public string Lcid;

        public PSContextInfo() { }

        public PSContextInfo(bool isWindowsUser, string userName, Guid userGuid, Guid trackingGuid, Guid siteGuid, string lcid)
        {
            IsWindowsUser = isWindowsUser;
            UserName = userName;
            UserGuid = userGuid;
            TrackingGuid = trackingGuid;
            SiteGuid = siteGuid;
            Lcid = lcid;
        }

        public static string SerializeToString(PSContextInfo contextInfo)
        {
            StringWriter writer = new StringWriter();
            new XmlSerializer(typeof(PSContextInfo)).Serialize(writer, contextInfo);
            return writer.ToString();
        }
    }

    public static class TimesheetEnum
    {
        [Flags]
        public enum ListSelect
        {
            InProgress = 1,
            Submitted = 2,
            Acceptable = 4,
            Approved = 8,
            Rejected = 16
        }
    }
}
