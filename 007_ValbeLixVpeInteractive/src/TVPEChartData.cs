using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Summary description for VPEChartData.
	/// </summary>
	public class TVPEChartData
	{
		protected IntPtr hChartData;

		/// <summary>
		/// Holds only the series handle, which every call uses on its own to find the series.
		/// </summary>
		public TVPEChartData(IntPtr hobj) {
			hChartData = hobj;
		}

		public IntPtr ObjectHandle {
			get { return hChartData; }
		}

		/// <summary>
		/// Adds a new column to the series. If the series has been plotted, each subsequent row must
		/// also include this new column.
		/// </summary>
		public void AddColumn() {
			// Every call passes IntPtr.Zero as the document handle.
			VPEDLL.VpeChartDataAddColumn(IntPtr.Zero, hChartData);
		}

		/// <summary>
		/// Adds a new value row.
		/// </summary>
		public void AddRow() {
			VPEDLL.VpeChartDataAddRow(IntPtr.Zero, hChartData);
		}

		/// <summary>
		/// Adds a new value
		/// </summary>
		/// <param name="Column">Index of the series column</param>
		public void AddValue(int Column, double Value) {
			VPEDLL.VpeChartDataAddValue(IntPtr.Zero, hChartData, Column, Value);
		}

		public void AddGap(int Column) {
			VPEDLL.VpeChartDataAddGap(IntPtr.Zero, hChartData, Column);
		}

		public void AddLegend(string Legend) {
			VPEDLL.VpeChartDataAddLegend(IntPtr.Zero, hChartData, Legend);
		}

		/// <summary>
		/// Adds a label for the next X value that will be passed.
		/// (X values for charts must be in order, first to last);
		/// </summary>
		public void AddXLabel(string XLabel) {
			VPEDLL.VpeChartDataAddXLabel(IntPtr.Zero, hChartData, XLabel);
		}

		/// <summary>
		/// Adds a label for the next Y value that will be passed.
		/// </summary>
		public void AddYLabel(string YLabel) {
			VPEDLL.VpeChartDataAddYLabel(IntPtr.Zero, hChartData, YLabel);
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public string XAxisTitle {
			// Write-only, so the title cannot be read back through this class.
			set {
				VPEDLL.VpeChartDataSetXAxisTitle(IntPtr.Zero, hChartData, value);
			}
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public string YAxisTitle {
			set {
				VPEDLL.VpeChartDataSetYAxisTitle(IntPtr.Zero, hChartData, value);
			}
		}

		/// <summary>
		/// Set the line or fill color for this series to Color.
		/// </summary>
		public void SetColor(int Column, Color Color) {
			// The colour is sent in native 0x00BBGGRR form through Utils.ColorToInt, so alpha is
			// ignored.
			VPEDLL.VpeChartDataSetColor(IntPtr.Zero, hChartData, Column, Utils.ColorToInt(Color));
		}

		/// <summary>
		/// Set the line style for this series to PenStyle.
		/// </summary>
		public void SetLineStyle(int Column, PenStyle PenStyle) {
			// Enum members are passed as their int values, so they must match the native codes.
			VPEDLL.VpeChartDataSetLineStyle(IntPtr.Zero, hChartData, Column, (int)PenStyle);
		}

		/// <summary>
		/// Set the fill hatch style for this series to HatchStyle.
		/// </summary>
		public void SetHatchStyle(int Column, HatchStyle HatchStyle) {
			VPEDLL.VpeChartDataSetHatchStyle(IntPtr.Zero, hChartData, Column, (int)HatchStyle);
		}

		public void SetPointType(int Column, ChartSymbol PointType) {
			VPEDLL.VpeChartDataSetPointType(IntPtr.Zero, hChartData, Column, (int)PointType);
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public double Maximum {
			set {
				VPEDLL.VpeChartDataSetMaximum(IntPtr.Zero, hChartData, value);
			}
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public double Minimum {
			set {
				VPEDLL.VpeChartDataSetMinimum(IntPtr.Zero, hChartData, value);
			}
		}
	}
}
