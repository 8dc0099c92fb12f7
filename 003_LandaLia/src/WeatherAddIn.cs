/*
 * Exposes live weather readings from an AltaCom port as Excel worksheet functions that update in
 * place. AutoOpen creates one shared Server and hooks its port's connection and receive events,
 * and each received reading is fanned out into one static event per measurement plus a status
 * event carrying a timestamp. Each Get function hands Excel-DNA an observable whose subscribe
 * function adds a handler to the matching static event and removes it when Excel drops the topic.
 * ConnectToWeather, AltaComDriver and DisconnectFromWeather work on the shared port, so AutoOpen
 * must have run first; after AutoClose they return their failure values.
 */
using ExcelDna.Integration;
using System;
using System.Linq;
using System.Reactive.Disposables;
using System.Reactive.Linq;
using System.Reactive.Subjects;
using System.Reflection;
using System.Text.RegularExpressions;

using LandaLia.Services;
using AltaCom;



namespace LandaLia
{
    // Event to handle AltaCommon Events
    public class StringEventArgs : EventArgs
    {
        /// <summary>
        /// Wraps a single text value for the handlers below; the private setter keeps it fixed
        /// after construction.
        /// </summary>
        public StringEventArgs(string Value)
        {
            this.Value = Value;
        }
        public string Value { get; private set; }
    }



    /// <summary>
    /// Excel-DNA calls AutoOpen when the add-in loads and AutoClose when it unloads. The Server
    /// field and the events are static, so the static worksheet functions reach the same port and
    /// events as the instance handlers that AutoOpen attaches.
    /// </summary>
    public sealed class WeatherAddIn : IExcelAddIn, IDisposable
    {
        #region VARIABLES
        /// <summary>
        /// The one Server for the add-in. AutoOpen creates it only if absent and AutoClose disposes
        /// and clears it. ConnectToWeather, AltaComDriver and DisconnectFromWeather read it without
        /// a null check, and their catch blocks turn a null here into their failure value.
        /// </summary>
        private static Server _AltaCom = null;
        #endregion

        #region DELEGATES
        //Delegates and Events
        public delegate void AA_Handler(StringEventArgs args);
        /// <summary>
        /// All these handler types have the same signature, so a lambda converts to any of them;
        /// each event below uses its own type.
        /// </summary>
        public delegate void ABP_Handler(StringEventArgs args);
        public delegate void ADR_Handler(StringEventArgs args);
        public delegate void AH_Handler(StringEventArgs args);
        public delegate void AL_Handler(StringEventArgs args);
        public delegate void CF_Handler(StringEventArgs args);
        public delegate void DA_Handler(StringEventArgs args);
        public delegate void DP_Handler(StringEventArgs args);
        public delegate void GR_Handler(StringEventArgs args);
        public delegate void PA_Handler(StringEventArgs args);
        public delegate void RH_Handler(StringEventArgs args);
        public delegate void Status_Handler(StringEventArgs args);
        public delegate void TEMP_Handler(StringEventArgs args);
        public delegate void VP_Handler(StringEventArgs args);
        public delegate void WD_Handler(StringEventArgs args);
        public delegate void WG_Handler(StringEventArgs args);
        public delegate void WS_Handler(StringEventArgs args);
        #endregion

        #region EVENTS
        // Read Weather Station Events
        public static event ABP_Handler OnABP;
        /// <summary>
        /// Raised from Client_OnReceived and subscribed only by the static observable functions
        /// further down, so a null event means no worksheet topic is currently listening for that
        /// measurement.
        /// </summary>
        public static event TEMP_Handler OnTEMP;
        public static event RH_Handler OnRH;
        public static event AA_Handler OnAA;
        public static event AH_Handler OnAH;
        public static event GR_Handler OnGR;
        public static event VP_Handler OnVP;
        public static event DP_Handler OnDP;
        public static event ADR_Handler OnADR;
        public static event DA_Handler OnDA;
        public static event PA_Handler OnPA;
        public static event WD_Handler OnWD;
        public static event WS_Handler OnWS;
        public static event WG_Handler OnWG;
        public static event AL_Handler OnAL;
        public static event CF_Handler OnCF;
        // Connection Status
        public static event Status_Handler OnStatus;
        #endregion




        #region ControlAddIn

        // AutoOpen Procedure
        //      Define the Unhandled Exception Handler, Create the AltaCom Client Connection
        public void AutoOpen()
        {
            // The returned string becomes the result Excel-DNA gives for a function that throws,
            // so a failing cell shows the exception text after the EXCEPTION: prefix; the
            // null-conditional stops a null exception object from throwing inside the handler.
            ExcelIntegration.RegisterUnhandledExceptionHandler((object ex) => "EXCEPTION: " + ex?.ToString());

            // Create the Comm Port
            if (_AltaCom == null)
            {
                // An existing Server is kept, so a second AutoOpen without AutoClose reuses the
                // same Server and its port.
                _AltaCom = new Server();
            }

            // Create Event Handlers for Client Events, OnConnection, on received
            _AltaCom.Client.OnConnection += new Port.OnConnectionEventHandler(Client_OnConnection);
            // Both handlers attach to the port behind Server.Client, which is static and created
            // lazily on first access. AutoClose disposes that port and Server clears it, so the
            // next AutoOpen after AutoClose gets a new port and attaches to that.
            _AltaCom.Client.OnReceived += new Port.OnReceivedEventHandler(Client_OnReceived);

        }

        // AutoClose Procedure
        //      Stop the AltaCom Client
        public void AutoClose()
        {
            // Disposing the Server disconnects and disposes the shared port and clears Server's
            // static port field. Clearing _AltaCom afterwards sends the port-using worksheet
            // functions into their catch blocks until AutoOpen runs again.
            if (_AltaCom != null)
                _AltaCom.Dispose();
            _AltaCom = null;
        }

        // DISPOSE Procedure
        //      Close the AltaCom Client
        public void Dispose()
        {
            // Uses the same teardown as AutoClose; a second call finds _AltaCom already null and
            // only sets it to null again.
            AutoClose();
        }
        #endregion



        #region EVENT Handlers

        // Event Handler for Status
        private void Client_OnConnection(object sender, Port.ConnectionStatus e)
        {
            // Forwards the connection state as the text of e.ToString(); GetStatus cells show it
            // until the next accepted reading replaces it with a timestamp.
            if (OnStatus != null)
                OnStatus(new StringEventArgs(e.ToString()));
        }

        // EventHandler for Received Communications
        private void Client_OnReceived(object sender, Weather e)
        {
            // Check to see if Value is 0, do not update
            if ((e.ABP == 0) && (e.TEMP == 0) && (e.RH == 0))
                return;

            // Update time stamp
            if (OnStatus != null)
                OnStatus(new StringEventArgs(DateTime.Now.ToLocalTime().ToString()));
        
            // Update Event Handlers
            if (OnABP != null)
                OnABP(new StringEventArgs(e.ABP.ToString()));
            // Reaching here needs at least one of ABP, TEMP and RH to be nonzero. A reading with
            // ABP 0, TEMP 0 and RH 45 passes, and then every field, zeros included, is raised.
            if (OnTEMP != null)
                OnTEMP(new StringEventArgs(e.TEMP.ToString()));
            // Values are converted with ToString before raising, so cells receive text rather than
            // numbers; the observables are typed as string for the same reason.
            if (OnRH != null)
                OnRH(new StringEventArgs(e.RH.ToString()));
            if (OnAA != null)
                OnAA(new StringEventArgs(e.AA.ToString()));
            if (OnAH != null)
                OnAH(new StringEventArgs(e.AH.ToString()));
            if (OnGR != null)
                OnGR(new StringEventArgs(e.GR.ToString()));
            if (OnVP != null)
                OnVP(new StringEventArgs(e.VP.ToString()));
            if (OnDP != null)
                OnDP(new StringEventArgs(e.DP.ToString()));
            if (OnADR != null)
                OnADR(new StringEventArgs(e.ADR.ToString()));
            if (OnDA != null)
                OnDA(new StringEventArgs(e.DA.ToString()));
            if (OnPA != null)
                OnPA(new StringEventArgs(e.PA.ToString()));
            if (OnWD != null)
                OnWD(new StringEventArgs(e.WD.ToString()));
            if (OnWS != null)
                OnWS(new StringEventArgs(e.WS.ToString()));
            if (OnWG != null)
                OnWG(new StringEventArgs(e.WG.ToString()));
            if (OnAL != null)
                OnAL(new StringEventArgs(e.AL.ToString()));
            // The events are raised synchronously in this fixed order, so a handler that throws
            // stops the events after it for this reading.
            if (OnCF != null)
                OnCF(new StringEventArgs(e.CF.ToString()));

        }
    #endregion

        #region WorkSheetFunctions
        /// <summary>
        /// ExcelFunction registers the static method as a worksheet function; the Description text
        /// is what Excel's function wizard shows.
        /// </summary>
        [ExcelFunction(Description = "Get Connection Status")]
        public static object GetStatus()
        {
            // Excel-DNA keys the topic by function name and parameters, so every cell calling
            // GetStatus shares one subscription. The factory runs when that topic starts, and
            // Status_Observable then adds one OnStatus handler for it.
            return RxExcel.Observe("GetStatus", null,
                () => Observable.Create<string>(Status_Observable));
        }

        [ExcelFunction(Description = "Get Absolute Barometric Pressure")]
        public static object GetABP()
        {
            return RxExcel.Observe("GetABP", null,
                () => Observable.Create<string>(ABP_Observable));
        }

        [ExcelFunction(Description = "Get Temperature")]
        public static object GetTEMP()
        {
            // Until the first accepted reading after subscription, Excel-DNA shows #N/A in the
            // cell, because the observable has no starting value.
            return RxExcel.Observe("GetTEMP", null,
                () => Observable.Create<string>(TEMP_Observable));
        }

        [ExcelFunction(Description = "Get Relative Humidity")]
        public static object GetRH()
        {
            return RxExcel.Observe("GetRH", null,
                () => Observable.Create<string>(RH_Observable));
        }

        [ExcelFunction(Description = "Get Adjusted Altitude")]
        public static object GetAA()
        {
            return RxExcel.Observe("GetAA", null,
                () => Observable.Create<string>(AA_Observable));
        }

        [ExcelFunction(Description = "Get Absolute Humidity")]
        public static object GetAH()
        {
            return RxExcel.Observe("GetAH", null,
                () => Observable.Create<string>(AH_Observable));
        }

        [ExcelFunction(Description = "Get Water Grains")]
        public static object GetGR()
        {
            return RxExcel.Observe("GetGR", null,
                () => Observable.Create<string>(GR_Observable));
        }

        [ExcelFunction(Description = "Get Vapor Pressure")]
        public static object GetVP()
        {
            return RxExcel.Observe("GetVP", null,
                () => Observable.Create<string>(VP_Observable));
        }

        [ExcelFunction(Description = "Get Delta Pressure")]
        public static object GetDP()
        {
            return RxExcel.Observe("GetDP", null,
                () => Observable.Create<string>(DP_Observable));
        }

        [ExcelFunction(Description = "Get Air Density Ratio")]
        public static object GetADR()
        {
            return RxExcel.Observe("GetADR", null,
                () => Observable.Create<string>(ADR_Observable));
        }

        [ExcelFunction(Description = "Get Density Altitude")]
        public static object GetDA()
        {
            return RxExcel.Observe("GetDA", null,
                () => Observable.Create<string>(DA_Observable));
        }

        [ExcelFunction(Description = "Get Pressure Altitude")]
        public static object GetPA()
        {
            return RxExcel.Observe("GetPA", null,
                () => Observable.Create<string>(PA_Observable));
        }

        [ExcelFunction(Description = "Get Wind Direction")]
        public static object GetWD()
        {
            return RxExcel.Observe("GetWD", null,
                () => Observable.Create<string>(WD_Observable));
        }

        [ExcelFunction(Description = "Get Wind Speed")]
        public static object GetWS()
        {
            return RxExcel.Observe("GetWS", null,
                () => Observable.Create<string>(WS_Observable));
        }

        [ExcelFunction(Description = "Get Wind Gust")]
        public static object GetWG()
        {
            return RxExcel.Observe("GetWG", null,
                () => Observable.Create<string>(WG_Observable));
        }

        [ExcelFunction(Description = "Get Ambient Light")]
        public static object GetAL()
        {
            return RxExcel.Observe("GetAL", null,
                () => Observable.Create<string>(AL_Observable));
        }

        [ExcelFunction(Description = "Get Correction Factor")]
        public static object GetCF()
        {
            return RxExcel.Observe("GetCF", null,
                () => Observable.Create<string>(CF_Observable));
        }

        // Connect to the Weather Server
        [ExcelFunction(Description = "Connect to Weather Server")]
        public static bool ConnectToWeather(string ip)
        {
            try
            {
                Regex reIP = new Regex(@"^(([01]?\d\d?|2[0-4]\d|25[0-5])\.){3}([01]?\d\d?|25[0-5]|2[0-4]\d)$");

                if (reIP.IsMatch(ip))
                    return _AltaCom.OpenClient(ip);

                // Anything that is not a numeric address connects to localhost instead of being
                // rejected. OpenClient first disconnects any existing connection and returns the
                // port's connected state after the attempt.
                return _AltaCom.OpenClient("localhost");
            }
            catch (Exception)
            {
                // Reached when _AltaCom is null, before AutoOpen or after AutoClose, or when the
                // pattern check throws; OpenClient catches its own errors.
                return false;
            }
        }

        // Select the unit type using AltaCom
        [ExcelFunction(Description = "Select the AltaCom Driver")]
        public static string AltaComDriver(int driver)
        {
            try
            {
                // Driver codes: 1 selects the 4X driver, 2 the 4XR driver, and any other number,
                // including 0 and negatives, selects the II driver. The returned label is what the
                // cell shows.
                switch(driver)
                {                
                    case 1: 
                        _AltaCom.Client.SetDriver = Port.DriverSetting.DriverAltaC4X;
                        return "AltaCom4X";
                    
                    case 2:
                        _AltaCom.Client.SetDriver = Port.DriverSetting.DriverAltaC4XR;
                        return "AltaCom4xR";

                    default:
                        _AltaCom.Client.SetDriver = Port.DriverSetting.DriverAltaC2;
                        return "AltaCom II";
                }
            }
            catch (Exception)
            {
                // Returned instead of a label when setting the driver throws, including when
                // _AltaCom is null.
                return "Error setting AltaCom Driver";
            }

        }

        // Get the add-in version
        [ExcelFunction(Description = "Select the AltaCom Driver")]
        public static string GetVersion()
        {
            // Reads the version of the assembly containing this code, so the cell shows the
            // add-in's own four-part build version as text.
            return Assembly.GetExecutingAssembly().GetName().Version.ToString();
        }
        




        // DISCONNECT from the weather service
        [ExcelFunction(Description = "Disconnect from Weather Service")]
        public static bool DisconnectFromWeather()
        {
            try
            {
                // Disconnects only a connected port and returns true even when there was no
                // connection; false means the call threw, including when _AltaCom is null. The
                // port and Server stay alive, so ConnectToWeather can reconnect.
                if (_AltaCom.Client.IsConnected)
                    _AltaCom.Client.RemoteDisconnect();
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }


        #region Subject Objects

        /// <summary>
        /// Each subscriber adds a handler to the static event and gets back a disposable that
        /// removes it, so the handler goes when Excel drops the topic.
        /// </summary>
        static Func<IObserver<string>, IDisposable> Status_Observable = (IObserver<string> observer) =>
        {
            // OnStatus carries two kinds of text, the connection state from Client_OnConnection
            // and a local timestamp for each accepted reading, so a GetStatus cell switches
            // between them.
            Status_Handler handler = (StringEventArgs s) =>
            {
                // The observer never gets OnCompleted or OnError, so the topic stays live until
                // Excel disposes the subscription.
                observer.OnNext(s.Value);
            };
            OnStatus += handler;
            return Disposable.Create(() => OnStatus -= handler);
        };


        /// <summary>
        /// Same pattern as the status observable; one handler is added per Excel topic
        /// subscription and removed with it.
        /// </summary>
        static Func<IObserver<string>, IDisposable> ABP_Observable = (IObserver<string> observer) =>
        {
            ABP_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            // The handler is a new delegate for each subscription, so the removal below detaches
            // exactly this one even if OnABP has other handlers.
            OnABP += handler;
            return Disposable.Create(() => OnABP -= handler);
        };

        /// <summary>
        /// Feeds GetTEMP; like the other measurement streams, it only sees readings that pass the
        /// all-zero check in Client_OnReceived.
        /// </summary>
        static Func<IObserver<string>, IDisposable> TEMP_Observable = (IObserver<string> observer) =>
        {
            TEMP_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnTEMP += handler;
            return Disposable.Create(() => OnTEMP -= handler);
        };

        static Func<IObserver<string>, IDisposable> RH_Observable = (IObserver<string> observer) =>
        {
            RH_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnRH += handler;
            return Disposable.Create(() => OnRH -= handler);
        };

        static Func<IObserver<string>, IDisposable> AA_Observable = (IObserver<string> observer) =>
        {
            AA_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnAA += handler;
            return Disposable.Create(() => OnAA -= handler);
        };

        static Func<IObserver<string>, IDisposable> AH_Observable = (IObserver<string> observer) =>
        {
            AH_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnAH += handler;
            return Disposable.Create(() => OnAH -= handler);
        };

        static Func<IObserver<string>, IDisposable> GR_Observable = (IObserver<string> observer) =>
        {
            GR_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnGR += handler;
            return Disposable.Create(() => OnGR -= handler);
        };

        static Func<IObserver<string>, IDisposable> VP_Observable = (IObserver<string> observer) =>
        {
            VP_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnVP += handler;
            return Disposable.Create(() => OnVP -= handler);
        };

        static Func<IObserver<string>, IDisposable> DP_Observable = (IObserver<string> observer) =>
        {
            DP_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnDP += handler;
            return Disposable.Create(() => OnDP -= handler);
        };

        static Func<IObserver<string>, IDisposable> ADR_Observable = (IObserver<string> observer) =>
        {
            ADR_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnADR += handler;
            return Disposable.Create(() => OnADR -= handler);
        };

        static Func<IObserver<string>, IDisposable> DA_Observable = (IObserver<string> observer) =>
        {
            DA_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnDA += handler;
            return Disposable.Create(() => OnDA -= handler);
        };

        static Func<IObserver<string>, IDisposable> PA_Observable = (IObserver<string> observer) =>
        {
            PA_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnPA += handler;
            return Disposable.Create(() => OnPA -= handler);
        };

        static Func<IObserver<string>, IDisposable> WD_Observable = (IObserver<string> observer) =>
        {
            WD_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnWD += handler;
            return Disposable.Create(() => OnWD -= handler);
        };

        static Func<IObserver<string>, IDisposable> WS_Observable = (IObserver<string> observer) =>
        {
            WS_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnWS += handler;
            return Disposable.Create(() => OnWS -= handler);
        };

        static Func<IObserver<string>, IDisposable> WG_Observable = (IObserver<string> observer) =>
        {
            WG_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnWG += handler;
            return Disposable.Create(() => OnWG -= handler);
        };

        static Func<IObserver<string>, IDisposable> AL_Observable = (IObserver<string> observer) =>
        {
            AL_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnAL += handler;
            return Disposable.Create(() => OnAL -= handler);
        };

        /// <summary>
        /// Feeds GetCF, the last event raised for each reading in Client_OnReceived.
        /// </summary>
        static Func<IObserver<string>, IDisposable> CF_Observable = (IObserver<string> observer) =>
        {
            CF_Handler handler = (StringEventArgs s) =>
            {
                observer.OnNext(s.Value);
            };
            OnCF += handler;
            return Disposable.Create(() => OnCF -= handler);
        };
        #endregion


        #endregion
    }
}
