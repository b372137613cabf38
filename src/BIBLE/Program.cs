/*
 * Starts the application, but only after checking where the data file's path resolves. If it lies
 * on drive C and the user is not an administrator, the program starts the same executable again
 * with an elevation request and then lets this process end without a window. In every other case
 * Form3 runs in the message loop until it closes.
 */
using System;
using System.Linq;
using System.Security.Principal;
using System.Windows.Forms;
using System.Diagnostics;
using System.IO;

namespace bible
{
    static class Program
    {
        /// <summary>
        /// 应用程序的主入口点。
        /// </summary>
        [STAThread]
        static void Main(string[] Args)
        {
            //检查程序是否以管理员身份运行,如果放到C盘之类的目录
            //可能因权限问题导致不能保存相关设置.
            FileInfo Loco = new FileInfo("data/LoCo.bil");
            // The relative path is resolved against the current working directory, so FullName
            // begins with its drive letter. For example, working in D:\Bible gives
            // D:\Bible\data\LoCo.bil, first letter "d", and the program starts directly. ToLower
            // makes "C" match too.
            if (Loco.FullName.Substring(0, 1).ToLower() == "c")
            {
                WindowsIdentity Id = WindowsIdentity.GetCurrent();
                System.Windows.Forms.Application.EnableVisualStyles();
                WindowsPrincipal Prl = new WindowsPrincipal(Id);
                //判断当前登录用户是否为管理员 
                if (Prl.IsInRole(WindowsBuiltInRole.Administrator))
                {
                    System.Windows.Forms.Application.EnableVisualStyles();
                    System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(false);
                    System.Windows.Forms.Application.Run(new Form3());
                }
                else
                {
                    //创建启动对象
                    ProcessStartInfo startInfo = new ProcessStartInfo();
                    //设置运行文件
                    startInfo.FileName = System.Windows.Forms.Application.ExecutablePath;
                    //设置启动参数
                    startInfo.Arguments = string.Join(" ", Args);
                    //设置启动动作,确保以管理员身份运行
                    startInfo.Verb = "runas";
                    //如果不是管理员，则启动UAC
                    try
                    {
                        // The runas verb requests elevation for the new copy. Arguments are
                        // rejoined with single spaces and no quoting, so an argument that contains
                        // spaces arrives split into several.
                        Process.Start(startInfo);
                    }
                    catch (System.ComponentModel.Win32Exception)
                    {
                        // The user cancelled the elevation prompt.
                    }
                    //退出
                    System.Windows.Forms.Application.Exit();
                }
            }
            else
            {
                System.Windows.Forms.Application.EnableVisualStyles();
                System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(false);
                System.Windows.Forms.Application.Run(new Form3());
            }
        }
    }
}
