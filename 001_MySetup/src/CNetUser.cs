using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;

namespace MySetup
{
    public class CNetUser
    {
        [DllImport("Netapi32.dll", CharSet = CharSet.Ansi, ExactSpelling = true, SetLastError = true)]
        private static extern int NetUserAdd([MarshalAs(UnmanagedType.LPWStr)] string servername, int level, ref USER_INFO_1 buf, ref int param_error);

        [DllImport("netapi32.dll", CharSet = CharSet.Unicode, CallingConvention = CallingConvention.StdCall)]
        public static extern int NetUserChangePassword([MarshalAs(UnmanagedType.LPWStr)] string Domain, [MarshalAs(UnmanagedType.LPWStr)] string User, [MarshalAs(UnmanagedType.LPWStr)] string OldPass, [MarshalAs(UnmanagedType.LPWStr)] string NewPass);

        [DllImport("netapi32.dll", CharSet = CharSet.Unicode, CallingConvention = CallingConvention.StdCall)]
        public static extern int NetUserDel([MarshalAs(UnmanagedType.LPWStr)] string Domain, [MarshalAs(UnmanagedType.LPWStr)] string User);

        [DllImport("netapi32.dll", CharSet = CharSet.Ansi, ExactSpelling = true, SetLastError = true)]
        private static extern int NetLocalGroupAddMembers([MarshalAs(UnmanagedType.LPWStr)] string ServerName, [MarshalAs(UnmanagedType.LPWStr)] string GroupName, int Level, ref LOCALGROUP_MEMBERS_INFO_3 buf, int totalentries);

        public static string AddUser(string UserName, string UserPwd, string Server = "")
        {
            USER_INFO_1 userInfo = new USER_INFO_1();
            userInfo.Comments = "科普机房管理系统创建用户";
            userInfo.Password = UserPwd.Trim();
            userInfo.HomeDir = "";
            userInfo.Script_Path = "";
            userInfo.Username = UserName.Trim();
            userInfo.Priv = 1;
            userInfo.Flag = 65600;
            int paramError = 0;
            int status = NetUserAdd(Server, 1, ref userInfo, ref paramError);
            string result;
            if (status != 0)
            {
                result = new Win32Exception(status).Message;
            }
            else
            {
                result = "添加用户帐号成功！";
            }
            return result;
        }

        /// <summary>
        /// 将指定用户帐户添加到指定的本地组中。
        /// </summary>
        /// <param name="ServerName">机器（本地用户，额外传空字符，string是传入 Null）</param>
        /// <param name="GroupName">组名（"Users"/"Administrators"）</param>
        /// <param name="Username">用户名 ("abc"或"abcSPACEdef")</param>
        /// <returns>成功为 True，失败为 False</returns>
        public static bool AddUserToGroup(string ServerName, string GroupName, string Username)
        {
            bool result;
            try
            {
                LOCALGROUP_MEMBERS_INFO_3 memberInfo;
                memberInfo.DomainUserName = Username;
                int status = NetLocalGroupAddMembers(ServerName, GroupName, 3, ref memberInfo, 1);
                if (status != 0)
                {
                    Interaction.MsgBox(new Win32Exception(status).Message, MsgBoxStyle.OkOnly, null);
                    result = false;
                }
                else
                {
                    result = true;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        private struct USER_INFO_1
        {
            /// <summary>用户帐户名</summary>
            public string Username;

            /// <summary>
            /// specifies the user's password. If level is 3, this member may be NULL. In this case, the NetUserGetInfo function returns information
            /// about the account, but does not return the password
            /// </summary>
            public string Password;

            /// <summary>specifies the number of seconds that have elapsed since the password was last changed</summary>
            public int Password_age;

            /// <summary>
            /// specifies the privilege level assigned to the user. This member can be one of the following values:
            /// USER_PRIV_GUEST
            /// 0
            /// Guest privilege. The user can sign in to the system, but does not have administrative privileges. This level is reserved for applications and is not used by the network manager.
            /// USER_PRIV_USER
            /// 1
            /// User privilege. Unless the network has been set up for security, this privilege level grants the minimum privilege required to sign in to the system.
            /// USER_PRIV_ADMIN
            /// 2
            /// Administrative privilege. The user can create and delete user accounts, set directory permissions, and so forth.
            /// </summary>
            public int Priv;

            /// <summary>specifies the path to the home directory for the user account</summary>
            public string HomeDir;

            /// <summary>specifies a null-terminated string that contains a comment to be associated with the user account</summary>
            public string Comments;

            /// <summary>
            /// The following values describe the default account type. Applications can modify the member of the flags attribute to  make a default
            /// account type while some flags are READ ONLY. The following flags are READ ONLY:
            /// UF_TEMP_DUPLICATE_ACCOUNT 0x0100 This is a default account type that represents the principal of a local user account on the domain.
            /// UF_WORKSTATION_TRUST_ACCOUNT 0x0800 This is a default account type that represents the principal of the domain computer.
            /// UF_SERVER_TRUST_ACCOUNT 0x2000 This is a default account type that represents the principal of the domain controller.
            /// </summary>
            public int Flag;

            /// <summary>specifies a null-terminated string containing the script path associated with the user account</summary>
            public string Script_Path;
        }
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        private struct LOCALGROUP_MEMBERS_INFO_3
        {
            /// <summary>
            /// Specifies the name of a member to add to (or delete from) the local
            /// group. The type of account (alias, user, or group) is ascertained by
            /// LookupAccountsSid of API.
            /// </summary>
            public string DomainUserName;
        }
    }
}
