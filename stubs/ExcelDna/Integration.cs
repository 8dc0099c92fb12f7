// Stand-in for Excel-DNA's ExcelDna.Integration (not to be had here): only the members the add-in
// uses. Observe does what the host does for a real-time cell: one topic per function name and
// parameters, whose source is called and subscribed once, each call returning the topic's latest
// value (#N/A before the first).
using System;
using System.Collections.Generic;

namespace ExcelDna.Integration
{
    public interface IExcelAddIn
    {
        void AutoOpen();
        void AutoClose();
    }

    [AttributeUsage(AttributeTargets.Method)]
    public class ExcelFunctionAttribute : Attribute
    {
        public string Description { get; set; }
    }

    public interface IExcelObserver
    {
        void OnCompleted();
        void OnError(Exception exception);
        void OnNext(object value);
    }

    public interface IExcelObservable
    {
        IDisposable Subscribe(IExcelObserver observer);
    }

    public delegate IExcelObservable ExcelObservableSource();

    public delegate object UnhandledExceptionHandler(object exceptionObject);

    public static class ExcelIntegration
    {
        internal static UnhandledExceptionHandler Handler;

        public static void RegisterUnhandledExceptionHandler(UnhandledExceptionHandler exceptionHandler)
        {
            Handler = exceptionHandler;
        }
    }

    public static class ExcelAsyncUtil
    {
        static readonly Dictionary<string, Topic> Topics = new Dictionary<string, Topic>();

        public static object Observe(string callerFunctionName, object callerParameters, ExcelObservableSource observableSource)
        {
            object[] parameters = callerParameters as object[] ?? new[] { callerParameters };
            string key = callerFunctionName + "(" + string.Join(",", parameters) + ")";
            Topic topic;
            lock (Topics)
            {
                if (!Topics.TryGetValue(key, out topic))
                {
                    topic = new Topic();
                    Topics.Add(key, topic);
                    observableSource().Subscribe(topic);
                }
            }
            return topic.Value;
        }

        /// <summary>A real-time cell's topic: keeps the latest value its source sent.</summary>
        class Topic : IExcelObserver
        {
            public volatile object Value = "#N/A";

            public void OnNext(object value)
            {
                Value = value;
            }

            public void OnError(Exception exception)
            {
                Value = ExcelIntegration.Handler != null ? ExcelIntegration.Handler(exception) : exception;
            }

            public void OnCompleted()
            {
            }
        }
    }
}
