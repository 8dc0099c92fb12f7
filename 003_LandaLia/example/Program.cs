// Does Excel's part for the add-in, and no more: loads it, calls its worksheet functions as cells
// would, recalculating a few times, then unloads it. Usage: LandaLia.Example.exe [weather server address]
using System;
using System.Linq;
using System.Reflection;
using System.Threading;
using ExcelDna.Integration;
using LandaLia;

static class Program
{
    static void Main(string[] args)
    {
        WeatherAddIn addIn = new WeatherAddIn();
        addIn.AutoOpen();
        Console.WriteLine("GetVersion() = " + WeatherAddIn.GetVersion());
        Console.WriteLine("AltaComDriver(1) = " + WeatherAddIn.AltaComDriver(1));

        // The real-time cells: every worksheet function that returns a live value.
        MethodInfo[] cells = typeof(WeatherAddIn).GetMethods(BindingFlags.Public | BindingFlags.Static)
            .Where(m => m.GetCustomAttribute<ExcelFunctionAttribute>() != null && m.ReturnType == typeof(object))
            .ToArray();
        Recalculate(cells);

        Console.WriteLine("ConnectToWeather(" + (args.Length > 0 ? args[0] : "") + ") = " + WeatherAddIn.ConnectToWeather(args.Length > 0 ? args[0] : ""));
        for (int i = 0; i < 5; i++)
        {
            Thread.Sleep(1000);
            Recalculate(cells);
        }

        Console.WriteLine("DisconnectFromWeather() = " + WeatherAddIn.DisconnectFromWeather());
        addIn.AutoClose();
    }

    static void Recalculate(MethodInfo[] cells)
    {
        Console.WriteLine(string.Join("  ", cells.Select(cell => cell.Name + "=" + cell.Invoke(null, null))));
    }
}
