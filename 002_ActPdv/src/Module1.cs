/*
 * Updates and relaunches a point-of-sale program. It ends a running PosPdv process if there is
 * one, and reads a license key, a SQL server string and a program file name from the command line.
 * It then runs an installer package from a fixed folder on the current drive and starts the named
 * program with the key and server as arguments. Leer_Instancia fills the static fields that
 * Llamar_Proyecto reads, so it must run first.
 */
using System;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace ActPdv
{
	[StandardModule()]
	sealed class Module1
	{

		static string strPF;
		static string strClaveLicencia;
		static string modSvrSql;
		static string strSvrPos;
		static string strPrg;
		static string sDes;
		static bool bolCie;
		static Process proExe = new Process();
		static string strDirSie = @"\Contoso Software";
		static Process proProc = new Process();

		[STAThread()]
		public static void Main()
		{
			try
			{
				// Index 0 throws when no PosPdv process runs, and the catch turns that into a
				// no-op. Only the first match is killed.
				Process.GetProcessesByName("PosPdv")[0].Kill();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}

			strPF = Environment.GetEnvironmentVariable("processor_architecture");
			// On a 64-bit OS the path points at the x86 Program Files folder.
			if ("AMD64" == strPF)
			{
				strPF = Environment.GetEnvironmentVariable("programfiles(x86)");
			}
			else
			{
				strPF = Environment.GetEnvironmentVariable("programfiles");
			}

			Leer_Instancia();
			// Mid takes the drive and colon of the current directory, so "D:\Apps" gives
			// "D:\ContosoDocs\Pdv\Instalador".
			sDes = String.Concat(Strings.Mid(FileSystem.CurDir(), 1, 2), "\\ContosoDocs\\Pdv\\Instalador");
			try
			{
				proProc = new Process();
				proProc.StartInfo.FileName = String.Concat(sDes, "\\Instalar.msi");
				proProc.StartInfo.WindowStyle = ProcessWindowStyle.Normal;
				proProc.StartInfo.Arguments = "/passive";
				proProc.Start();
				// Blocks so the program is launched only after the installer exits.
				proProc.WaitForExit();
				proProc.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
			Llamar_Proyecto();
			ProjectData.EndApp();
		}

		static void Llamar_Proyecto()
		{
			try
			{
				proExe = new Process();
				proExe.StartInfo.FileName = String.Concat(strPF, strDirSie, "\\Punto De Venta\\", strPrg);
				proExe.StartInfo.Arguments = String.Concat(strClaveLicencia, " ", modSvrSql);
				proExe.Start();
				proExe.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
				// The program could not be started: say why and end with an error code.
				Console.Error.WriteLine(ex.Message);
				Environment.Exit(1);
			}
		}

		static void Leer_Instancia()
		{
			// A count of 1 means only the executable path was passed.
			if (Environment.GetCommandLineArgs().Count() == 1)
			{
				Interaction.Beep();
				ProjectData.EndApp();
				return;
			}

			int nF = Environment.GetCommandLineArgs().Count() - 1;
			int ni_Arg = 1;
			while (ni_Arg <= nF)
			{
				switch (ni_Arg)
				{
					case 1:
						strClaveLicencia = Environment.GetCommandLineArgs()[ni_Arg];
						break;
					case 2:
						modSvrSql = Environment.GetCommandLineArgs()[ni_Arg];
						// For example, "POS01\SQLEXPRESS" gives "POS01".
						strSvrPos = modSvrSql.Split('\\')[0];
						break;
					case 3:
						strPrg = Environment.GetCommandLineArgs()[ni_Arg];
						break;
					// A fourth argument ends the app before anything is installed or launched.
					default:
						Interaction.Beep();
						ProjectData.EndApp();
						return;
				}
				ni_Arg++;
			}
		}
	}
}
