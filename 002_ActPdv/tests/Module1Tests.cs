/*
 * Runs ActPdv.exe under mono as a separate process, with both program-files variables pointing at
 * fresh temp folders, then reads the logs written under Contoso Software/Punto De Venta to check
 * what was installed and started. Each test gets its own random folders, and Dispose kills
 * leftover PosPdv processes before deleting them.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Xunit;

namespace ActPdv.Tests
{
	// ActPdv.exe runs as its own process, from /, against the stand-ins in stubs/ (README).
	public class Module1Tests : IDisposable
	{
		/// <summary>
		/// Only ActPdv or a test creates these folders, so Directory.Exists shows whether anything
		/// was installed.
		/// </summary>
		readonly string strPF = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
		readonly string strPF86 = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

		int Actualizar(string arquitectura, string argumentos)
		{
			// The exe path is quoted so that spaces in the base directory survive as one argument.
			var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ActPdv.exe") + "\" " + argumentos);
			psi.UseShellExecute = false;
			psi.WorkingDirectory = "/";
			psi.EnvironmentVariables["MONO_IOMAP"] = "all";
			psi.EnvironmentVariables["programfiles"] = strPF;
			psi.EnvironmentVariables["programfiles(x86)"] = strPF86;
			// With AMD64, ActPdv uses the programfiles(x86) folder instead, as the AMD64 test
			// checks.
			psi.EnvironmentVariables["processor_architecture"] = arquitectura;
			using (var proc = Process.Start(psi))
			{
				// A hang fails the test after 30 seconds instead of blocking the run.
				Assert.True(proc.WaitForExit(30000));
				return proc.ExitCode;
			}
		}

		static string Leer(string dir, string archivo, int renglones)
		{
			string ruta = Path.Combine(dir, "Contoso Software", "Punto De Venta", archivo);
			// PosPdv.exe is started, not waited for: its record may come a moment later.
			for (int i = 0; i < 50 && !(File.Exists(ruta) && File.ReadAllLines(ruta).Length >= renglones); i++)
				Thread.Sleep(100);
			// Polling gives up after 50 tries of 100 ms (5 s), and reading then either throws or
			// returns too few lines for the assertion.
			return File.ReadAllText(ruta);
		}

		[Fact]
		public void UpdateStopsPosPdvInstallsAndStartsItWithLicenseAndServer()
		{
			string dir = Path.Combine(strPF, "Contoso Software", "Punto De Venta");
			Directory.CreateDirectory(dir);
			File.Copy("/ContosoDocs/Pdv/Instalador/PosPdv.exe", Path.Combine(dir, "PosPdv.exe"));
			using (var anterior = Process.Start(new ProcessStartInfo(Path.Combine(dir, "PosPdv.exe"), "LIC000 SRV00") { UseShellExecute = false }))
			{
				// This makes sure the old instance is already running before the update starts.
				Leer(strPF, "PosPdv.exe.log", 1);
				Actualizar("x86", "LIC123 SRV01 PosPdv.exe");
				Assert.True(anterior.WaitForExit(5000));
			}
			Assert.Equal("/passive\n", Leer(strPF, "Instalar.log", 1));
			// The log keeps both starts, the old instance's first.
			Assert.Equal("LIC000 SRV00\nLIC123 SRV01\n", Leer(strPF, "PosPdv.exe.log", 2));
		}

		[Fact]
		public void OnAmd64InstallsAndStartsFromProgramFilesX86()
		{
			Actualizar("AMD64", "LIC064 SRV64 PosPdv.exe");
			Assert.Equal("/passive\n", Leer(strPF86, "Instalar.log", 1));
			Assert.Equal("LIC064 SRV64\n", Leer(strPF86, "PosPdv.exe.log", 1));
			Assert.False(Directory.Exists(strPF));
		}

		[Theory]
		[InlineData("")]
		[InlineData("LIC123 SRV01 PosPdv.exe SOBRA")]
		public void NoArgumentsOrFourInstallAndStartNothing(string argumentos)
		{
			Actualizar("x86", argumentos);
			Assert.False(Directory.Exists(strPF));
		}

		[Fact]
		public void WithoutAProgramFileTheFailedStartEndsWithAnErrorCode()
		{
			// With only two arguments, the installer still runs but the start fails, giving exit
			// code 1.
			Assert.Equal(1, Actualizar("x86", "LIC123 SRV01"));
			Assert.Equal("/passive\n", Leer(strPF, "Instalar.log", 1));
		}

		public void Dispose()
		{
			foreach (var proc in Process.GetProcessesByName("PosPdv"))
				try { proc.Kill(); } catch (InvalidOperationException) { }
			// A stopped PosPdv.exe stays listed until this machine's init reaps it, and ActPdv stops
			// only the first one listed.
			for (int i = 0; i < 100 && Process.GetProcessesByName("PosPdv").Length > 0; i++)
				Thread.Sleep(100);
			foreach (var dir in new[] { strPF, strPF86 })
				if (Directory.Exists(dir))
					Directory.Delete(dir, true);
		}
	}
}
