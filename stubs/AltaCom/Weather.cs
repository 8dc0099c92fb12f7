// Stand-in for the AltaCom device library: one reading, as the weather server sends it in a line of
// Key=Value pairs ("ABP=29.92 Temp=77 RH=50 ..."), numbers in the invariant culture.
using System;
using System.Globalization;
using System.Reflection;

namespace AltaCom
{
    public class Weather
    {
        public float ABP { get; set; }
        public float TEMP { get; set; }
        public float RH { get; set; }
        public float AA { get; set; }
        public float AH { get; set; }
        public float GR { get; set; }
        public float VP { get; set; }
        public float DP { get; set; }
        public float ADR { get; set; }
        public float DA { get; set; }
        public float PA { get; set; }
        public float WD { get; set; }
        public float WS { get; set; }
        public float WG { get; set; }
        public float AL { get; set; }

        /// <summary>The correction factor from ABP, TEMP and VP; 0 while ABP is 0.</summary>
        public double CF
        {
            get
            {
                if (ABP == 0)
                    return 0;
                return Math.Sqrt((459.7 + TEMP) / 519.7) * (29.92 / ABP) * (ABP / (ABP - VP));
            }
        }

        /// <summary>Reads each Key=Value pair into the property of that name; other text is passed over.</summary>
        public static Weather Parse(string line)
        {
            Weather reading = new Weather();
            foreach (string pair in line.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries))
            {
                string[] parts = pair.Split('=');
                PropertyInfo property = typeof(Weather).GetProperty(parts[0], BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
                float value;
                if (parts.Length == 2 && property != null && property.CanWrite
                    && float.TryParse(parts[1], NumberStyles.Float, CultureInfo.InvariantCulture, out value))
                    property.SetValue(reading, value);
            }
            return reading;
        }
    }
}
