/*
 * Reads, updates and deletes rows of GST_EMAIL_OUTBOX by company id and email id, through the
 * framework's save, delete and display hooks plus two public methods. Each method builds its SQL
 * text with string.Format, passing string keys through EscapeSql, and runs it on its own R_Db. Any
 * exception is collected into an R_Exception and thrown after cleanup by ThrowExceptionIfErrors.
 * GetOutboxList returns the rows marked as errors, and Reprocess clears that mark on one row so it
 * drops out of that list.
 */
using R_BackEnd;
using R_Common;
using SAM02500Common;
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;

namespace SAM02500Back
{
	public class SAM02500Cls : R_BusinessObject<SAM02500DTO>
	{
		public SAM02500Cls()
		{
		}

		/// <summary>
		/// Doubles each single quote so the value stays inside its quoted literal, so O'Hara
		/// becomes O''Hara. A null input returns null, which string.Format writes as empty text.
		/// </summary>
		private static string EscapeSql(string pcValue)
		{
			if (pcValue == null)
			{
				return null;
			}
			return pcValue.Replace("'", "''");
		}

		/// <summary>
		/// Only EditMode writes anything. It stores LFLAG_ERROR as 1 or 0 from the DTO and empties
		/// CERROR_MESSAGE for the row that matches both keys.
		/// </summary>
		protected override void R_Saving(SAM02500DTO poNewEntity, eCRUDMode poCRUDMode)
		{
			R_Exception loException = new R_Exception();
			R_Db loDb = new R_Db();
			DbConnection loConn = null;
			string lcQuery;

			try
			{
				// This method opens its own connection, so the finally block must close and
				// dispose it whether or not the update fails.
				loConn = loDb.GetConnection("");
				SAM02500DTO loData = poNewEntity;

				if (poCRUDMode == eCRUDMode.AddMode)
				{

				}
				else if (poCRUDMode == eCRUDMode.EditMode)
				{
					lcQuery = "UPDATE GST_EMAIL_OUTBOX ";
					lcQuery += "SET ";
					lcQuery += "LFLAG_ERROR = {0}, ";
					lcQuery += "CERROR_MESSAGE = '{1}' ";
					lcQuery += "WHERE ";
					lcQuery += "CCOMPANY_ID = N'{2}' AND CEMAIL_ID = N'{3}'";
					lcQuery = string.Format(lcQuery, 
						loData.LFLAG_ERROR ? 1 : 0,
						"",
						EscapeSql(loData.CCOMPANY_ID), 
						EscapeSql(loData.CEMAIL_ID)
					);
					loDb.SqlExecNonQuery(lcQuery, loConn, false);
				}
			}
			catch (Exception ex)
			{
				// The exception is held rather than rethrown here so the finally block releases
				// the connection first.
				loException.Add(ex);
			}
			finally
			{
				if (loConn != null)
				{
					if (loConn.State != System.Data.ConnectionState.Closed)
					{
						loConn.Close();
					}
					loConn.Dispose();
					loConn = null;
				}
			}
			loException.ThrowExceptionIfErrors();
		}

		protected override void R_Deleting(SAM02500DTO poEntity)
		{
            string lcQuery;
            R_Db loDb = new R_Db();
            R_Exception loException = new R_Exception();

            try
            {
                // Removes only the row where both the company id and the email id match.
                lcQuery = "DELETE GST_EMAIL_OUTBOX ";
                lcQuery += "WHERE ";
                lcQuery += "CCOMPANY_ID = N'{0}' AND CEMAIL_ID = N'{1}'";
                lcQuery = string.Format(lcQuery, 
					EscapeSql(poEntity.CCOMPANY_ID),
					EscapeSql(poEntity.CEMAIL_ID)
				);
                loDb.SqlExecNonQuery(lcQuery, null, true);
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }
            loException.ThrowExceptionIfErrors();
        }

		protected override SAM02500DTO R_Display(SAM02500DTO poEntity)
		{
            string lcQuery;
			SAM02500DTO loEntity = null;
			R_Db loDb = new R_Db();
			R_Exception loException = new R_Exception();

			try
			{
				// The joins fill CUSER_NAME and CPROGRAM_NAME. Because they are inner joins, a row
				// whose user or program has no match returns nothing, and FirstOrDefault then
				// yields null.
				lcQuery = "SELECT A.*, B.CUSER_NAME, C.CPROGRAM_NAME ";
				lcQuery += "FROM GST_EMAIL_OUTBOX A (NOLOCK) ";
				lcQuery += "INNER JOIN SAM_USER B (NOLOCK) ";
				lcQuery += "ON B.CUSER_ID = A.CUSER_ID ";
				lcQuery += "INNER JOIN SAM_PROGRAM C (NOLOCK) ";
				lcQuery += "ON C.CPROGRAM_ID = A.CPROGRAM_ID ";
				lcQuery += "WHERE CCOMPANY_ID = N'{0}' AND CEMAIL_ID = N'{1}' ";
				lcQuery = string.Format(lcQuery, 
					EscapeSql(poEntity.CCOMPANY_ID), 
					EscapeSql(poEntity.CEMAIL_ID)
				);
				loEntity = loDb.SqlExecObjectQuery<SAM02500DTO>(lcQuery).FirstOrDefault();
			}
			catch (Exception ex)
			{
				loException.Add(ex);
			}
			loException.ThrowExceptionIfErrors();
			return loEntity;
		}

		public List<SAM02500DTOnon> GetOutboxList(string pcCompanyId)
		{
            string lcQuery;
            List<SAM02500DTOnon> loData = null;
            R_Db loDb = new R_Db();
            R_Exception loException = new R_Exception();

            try
            {
                lcQuery = "SELECT * ";
                lcQuery += "FROM GST_EMAIL_OUTBOX (NOLOCK) ";
                // A value of 1 selects only rows marked as errors, which are the rows Reprocess
                // can reset.
                lcQuery += "WHERE CCOMPANY_ID = N'{0}' AND LFLAG_ERROR = {1}";
                lcQuery = string.Format(lcQuery, 
					EscapeSql(pcCompanyId),
					1
				);
                loData = loDb.SqlExecObjectQuery<SAM02500DTOnon>(lcQuery);
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }
            loException.ThrowExceptionIfErrors();
            return loData;
        }

		public void Reprocess(string pcCompanyId, string pcEmailId)
		{
			string lcQuery;
			R_Db loDb = new R_Db();
			R_Exception loException = new R_Exception();

			try
			{
				// Setting the flag to 0 and emptying the message returns the row to the non-error
				// state, so GetOutboxList no longer returns it.
				lcQuery = "UPDATE GST_EMAIL_OUTBOX ";
				lcQuery += "SET ";
				lcQuery += "LFLAG_ERROR = {0}, ";
				lcQuery += "CERROR_MESSAGE = '{1}' ";
				lcQuery += "WHERE ";
				lcQuery += "CCOMPANY_ID = N'{2}' AND CEMAIL_ID = N'{3}'";
				lcQuery = string.Format(lcQuery,
					0,
					"",
					EscapeSql(pcCompanyId),
					EscapeSql(pcEmailId)
				);
				loDb.SqlExecNonQuery(lcQuery, null, true);
			}
			catch (Exception ex)
			{
				loException.Add(ex);
			}
			loException.ThrowExceptionIfErrors();
		}
	}
}
