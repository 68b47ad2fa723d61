/*
 * Builds an empty DataSet with two tables, an amortization table and a chart table, each declared
 * as alternating column-name and column-type arguments.
 */
using System;
using System.Data;

namespace VelvaDor
{
	namespace EvbeVex
	{
		/// <summary>
		/// Typed DataSet of a loan: the amortization schedule row by row, and the chart's points.
		/// </summary>
		public class dsPropertyMortgage : DataSet
		{
			public dsPropertyMortgage()
			{
				DataSetName = "dsPropertyMortgage";
				AddTable("amortization", "MonthNumber", typeof(int), "Month", typeof(string), "Rate", typeof(double), "Principal", typeof(double), "Interest", typeof(double), "Balance", typeof(double), "Payment", typeof(double), "CumulativeInterest", typeof(double), "CumulativePrincipal", typeof(double), "ExtraPrincipal", typeof(double));
				AddTable("chart", "Year", typeof(int), "Balance", typeof(double), "Principal", typeof(double), "Interest", typeof(double));
			}

			private void AddTable(string name, params object[] columns)
			{
				DataTable table = Tables.Add(name);
				// Each name and type pair is read with a step of two. An odd argument count
				// indexes past the end and throws, and so does a cast on a mismatched pair.
				for (int i = 0; i < columns.Length; i += 2)
					table.Columns.Add((string)columns[i], (Type)columns[i + 1]);
			}
		}
	}
}
