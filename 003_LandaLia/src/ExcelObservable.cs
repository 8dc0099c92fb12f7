using System;
using System.Reactive.Subjects;

using ExcelDna.Integration;

namespace LandaLia
{
    /// <summary>
    /// A generic Excel-ready observable
    /// </summary>
    /// <typeparam name="T">The type of the original observable to convert</typeparam>
    public partial class ExcelObservable<T> : IExcelObservable
    {
        /// <summary>
        /// Held unchanged for the life of the wrapper; the constructor does not check it for null.
        /// </summary>
        readonly IObservable<T> _observable;

        public ExcelObservable(IObservable<T> observable)
        {
            _observable = observable;
        }

        /// <summary>
        /// Subscribes the wrapped observable, passing its values, error and completion to Excel's observer.
        /// </summary>
        public IDisposable Subscribe(IExcelObserver observer)
        {
            return _observable.Subscribe(value => observer.OnNext(value), observer.OnError, observer.OnCompleted);
        }
    }
}
