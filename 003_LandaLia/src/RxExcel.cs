using System;
using System.Reactive.Linq;
using System.Reactive.Subjects;
using System.Reactive.Disposables;
using ExcelDna.Integration;

namespace LandaLia
{
    /// <summary>
    /// Extra Reactive Extensions functions useful when using Excel-DNA
    /// </summary>
    public static class RxExcel
    {
        /// <summary>
        /// Converts an observable to an Excel-ready observable
        /// </summary>
        /// <typeparam name="T">The type of the source observable</typeparam>
        /// <param name="observable">The observable to convert</param>
        /// <returns>An Excel observable</returns>
        public static IExcelObservable ToExcelObservable<T>(this IObservable<T> observable)
        {
            // The wrapper only stores the source; each Excel subscription goes through it, so a
            // cold source is subscribed once per topic.
            return new ExcelObservable<T>(observable);
        }

        /// <summary>
        /// A reactive real-time data server implementing the Excel-DNA IRTDServer interface
        /// </summary>
        /// <param name="functionName">Name of the Excel function</param>
        /// <param name="parameters">Parameters to Excel function</param>
        /// <param name="observableSource">A function returning an Excel-ready contract on demand</param>
        /// <returns></returns>
        public static object Observe<T>(string functionName, object parameters, Func<IObservable<T>> observableSource)
        { 
            // Excel-DNA keys the real-time topic on the function name plus parameters, so cells
            // calling the same function with equal parameters share one observable and the factory
            // runs once per topic.
            return ExcelAsyncUtil.Observe(functionName, parameters, () => observableSource().ToExcelObservable());
        }
    }
}
