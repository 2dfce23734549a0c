/*
 * Data access for line-of-business (LOB) records in SAM_LOB, plugged into the R_BusinessObject
 * framework through the R_Deleting, R_Display and R_Saving overrides, plus helpers for listing and
 * existence checks. A batch upload imports a deserialized list of rows inside one transaction and
 * reports progress. Every SQL statement is built with string.Format, and each value is passed
 * through escapeSql, or through getDate for dates. Each public or overridden method collects
 * errors into an R_Exception and rethrows them only after its connection has been released.
 */
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using System.Transactions;
using Microsoft.VisualBasic;
using R_BackEnd;
using R_Common;
using SAM00200Common;

namespace SAM00200Back
{
    /// <summary>
    /// Handles single-record CRUD through the framework hooks and bulk imports through
    /// R_IBatchProcess, all keyed on CLOB_CODE.
    /// </summary>
    public class SAM00200Cls : R_BusinessObject<SAM00200DTO>, R_IBatchProcess
    {
        /// <summary>
        /// Deletes a LOB only if no company refers to it; otherwise the "already used" exception is
        /// collected and rethrown after cleanup.
        /// </summary>
        protected override void R_Deleting(SAM00200DTO poEntity)
        {

            var loDb = new R_Db();
            var R_Exception = new R_Exception();
            DbConnection loConn = null;
            string lcQuery;
            try
            {
                loConn = loDb.GetConnection();

                #region Check Is Used
                string lcCompanyID;

                lcQuery = "SELECT CCOMPANY_ID ";
                lcQuery += "FROM SAM_COMPANIES (NOLOCK) ";
                lcQuery += "WHERE CLOB_CODE = '{0}'";
                // The LOB code is a string literal in the query, so quotes are doubled by
                // escapeSql to keep the literal closed.
                lcQuery = string.Format(lcQuery, escapeSql(poEntity.CLOB_CODE));

                // FirstOrDefault yields null when no company uses the code, which lets the
                // whitespace check pass and the delete proceed.
                lcCompanyID = loDb.SqlExecObjectQuery<string>(lcQuery, loConn).FirstOrDefault();
                if (!string.IsNullOrWhiteSpace(lcCompanyID))
                    throw new Exception("Data is already used on Company Id : " + lcCompanyID);
                #endregion

                #region Delete
                lcQuery = "DELETE SAM_LOB ";
                lcQuery += "WHERE ";
                lcQuery += "CLOB_CODE = '{0}' ";
                lcQuery = string.Format(lcQuery, escapeSql(poEntity.CLOB_CODE));
                // Runs on the same connection as the usage check, so the check and the delete
                // happen in one connection session.
                loDb.SqlExecNonQuery(lcQuery, loConn, false);
                #endregion
            }
            catch (Exception loEx)
            {
                R_Exception.Add(loEx);
            }
            finally
            {
                // Runs whether or not an error occurred, so the connection is closed and disposed
                // before any collected error is rethrown.
                if (loConn != null)
                {
                    if (loConn.State != System.Data.ConnectionState.Closed)
                        loConn.Close();
                    loConn.Dispose();
                    loConn = null;
                }
            }
            // Rethrown here rather than inside catch so the finally block has already released the
            // connection.
            R_Exception.ThrowExceptionIfErrors();
        }

        /// <summary>
        /// Returns the SAM_LOB row whose code matches the entity's CLOB_CODE, or null when there is
        /// none.
        /// </summary>
        protected override SAM00200DTO R_Display(SAM00200DTO poEntity)
        {
            string lcQuery;
            R_Db loDb = new R_Db();
            R_Exception loException = new R_Exception();
            SAM00200DTO loReturn = null;

            try
            {
                lcQuery = "SELECT * ";
                lcQuery += "FROM ";
                lcQuery += "SAM_LOB (NOLOCK) ";
                lcQuery += "WHERE CLOB_CODE = '{0}' ";
                lcQuery = string.Format(lcQuery, escapeSql(poEntity.CLOB_CODE));

                loReturn = loDb.SqlExecObjectQuery<SAM00200DTO>(lcQuery).FirstOrDefault();
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }

            loException.ThrowExceptionIfErrors();
            return loReturn;
        }

        /// <summary>
        /// Inserts in AddMode after a duplicate-code check, and updates in EditMode; any other mode
        /// does nothing.
        /// </summary>
        protected override void R_Saving(SAM00200DTO poNewEntity, eCRUDMode poCRUDMode)
        {
            string lcQuery;
            R_Exception loException = new R_Exception();
            R_Db loDB = new R_Db();
            DbConnection loConn = null;

            try
            {

                loConn = loDB.GetConnection();

                #region New Entity
                if (poCRUDMode == eCRUDMode.AddMode)
                {
                    #region Check Exist
                    lcQuery = "SELECT * ";
                    lcQuery += "FROM ";
                    lcQuery += "SAM_LOB (NOLOCK) ";
                    lcQuery += "WHERE CLOB_CODE = '{0}' ";
                    lcQuery = string.Format(lcQuery, escapeSql(poNewEntity.CLOB_CODE));

                    // A non-null result means the code is taken, and the insert is skipped by the
                    // exception that follows.
                    var loLob = loDB.SqlExecObjectQuery<SAM00200DTO>(lcQuery, loConn).FirstOrDefault();
                    if (loLob != null)
                        throw new Exception("LOB Id " + poNewEntity.CLOB_CODE.Trim() + " already Exist");
                    #endregion

                    #region Insert
                    lcQuery = "INSERT INTO SAM_LOB (CLOB_CODE, CLOB_NAME, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE, LACTIVE_FLAG) ";
                    // Placeholders {2} and {3} are used twice, so the creating user and date also
                    // fill the update columns of a new row. The N prefix keeps Unicode characters
                    // in the name.
                    lcQuery += "VALUES ('{0}', N'{1}', '{2}', {3}, '{2}', {3}, '{4}') ";
                    lcQuery = string.Format(lcQuery,
                        escapeSql(poNewEntity.CLOB_CODE),
                        escapeSql(poNewEntity.CLOB_NAME),
                        escapeSql(poNewEntity.CUSER_ID),
                        getDate(poNewEntity.DDATE),
                        poNewEntity.LACTIVE_FLAG);
                    loDB.SqlExecNonQuery(lcQuery, loConn, false);
                    #endregion
                }
                #endregion

                #region Update
                else if (poCRUDMode == eCRUDMode.EditMode)
                {
                    #region Update
                    lcQuery = "UPDATE SAM_LOB ";
                    lcQuery += "SET ";
                    lcQuery += "CLOB_NAME = N'{0}', ";
                    lcQuery += "CUPDATE_BY = '{1}', ";
                    lcQuery += "DUPDATE_DATE = {2}, ";
                    // Placeholder {4} comes before {3} in the text, but string.Format matches by
                    // index, so the flag and the code still land in the right places.
                    lcQuery += "LACTIVE_FLAG = '{4}' ";
                    lcQuery += "WHERE CLOB_CODE = '{3}'";
                    lcQuery = string.Format(lcQuery,
                        escapeSql(poNewEntity.CLOB_NAME),
                        escapeSql(poNewEntity.CUSER_ID),
                        getDate(poNewEntity.DDATE),
                        escapeSql(poNewEntity.CLOB_CODE),
                        poNewEntity.LACTIVE_FLAG);

                    loDB.SqlExecNonQuery(lcQuery, loConn, false);
                    #endregion
                }
                #endregion
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }
            finally
            {
                if (loConn != null)
                {
                    if (loConn.State != System.Data.ConnectionState.Closed)
                        loConn.Close();
                    loConn.Dispose();
                    loConn = null;
                }
            }

            loException.ThrowExceptionIfErrors();
        }

        /// <summary>
        /// Returns every SAM_LOB row mapped to the grid DTO, with no filtering or ordering.
        /// </summary>
        public List<SAM00200GridDTO> getLOBList()
        {
            string lcQuery;
            R_Db loDB = new R_Db();
            R_Exception loException = new R_Exception();
            List<SAM00200GridDTO> loRtn = null;

            try
            {
                lcQuery = "SELECT * ";
                lcQuery += "FROM ";
                lcQuery += "SAM_LOB (NOLOCK)";
                loRtn = loDB.SqlExecObjectQuery<SAM00200GridDTO>(lcQuery);
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }

            loException.ThrowExceptionIfErrors();
            return loRtn;
        }

        /// <summary>
        /// Imports uploaded rows as upserts on CLOB_CODE inside one TransactionScope, writing a
        /// progress status before each row and a completion status at the end.
        /// </summary>
        public void R_BatchProcess(R_BatchProcessPar poBatchProcessPar)
        {
            string lcQuery;
            var R_Exception = new R_Exception();
            var loDb = new R_Db();
            DbConnection loConn = null;

            var llRecordsCount = 0;
            var lcUserId = "";
            var loDate = DateTime.Now;

            try
            {
                // BigObject holds the serialized list of uploaded rows; the acting user and date
                // come from the USERID and DDATE user parameters.
                var poData = (List<SAM00200ExcelDTO>)R_Utility.Deserialize(poBatchProcessPar.BigObject);
                lcUserId = Conversions.ToString(poBatchProcessPar.UserParameters.Where(x => x.Key.Equals("USERID")).FirstOrDefault().Value);
                loDate = Conversions.ToDate(poBatchProcessPar.UserParameters.Where((x) => x.Key.Equals("DDATE")).FirstOrDefault().Value);

                // The connection is opened inside the scope so that it enlists in the ambient
                // transaction. If any row fails, Complete is never reached and all writes roll
                // back together.
                using (var transaction = new TransactionScope(TransactionScopeOption.Required))
                {
                    loConn = loDb.GetConnection();
                    try
                    {
                        foreach (var item in poData)
                        {
                            // progress bar
                            lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'";
                            // The count passed is the number of rows already processed. For the
                            // third row it is 2, because the status is written before that row is
                            // saved.
                            lcQuery = string.Format(lcQuery,
                                escapeSql(poBatchProcessPar.Key.COMPANY_ID),
                                escapeSql(lcUserId),
                                escapeSql(poBatchProcessPar.Key.KEY_GUID.Trim()),
                                llRecordsCount,
                                escapeSql("Save " + item.CLOB_CODE)
                                );
                            loDb.SqlExecNonQuery(lcQuery, loConn, false);

                            // get value per line
                            lcQuery = "SELECT * ";
                            lcQuery += "FROM ";
                            lcQuery += "SAM_LOB (NOLOCK) ";
                            lcQuery += "WHERE CLOB_CODE = '{0}' ";
                            lcQuery = string.Format(lcQuery, escapeSql(item.CLOB_CODE));
                            var loResponse = loDb.SqlExecObjectQuery<SAM00200DTO>(lcQuery, loConn).FirstOrDefault();

                            // An existing code is updated and a new one is inserted, so
                            // re-uploading the same file updates those rows instead of failing.
                            // The active flag is always forced to true, which string.Format writes
                            // as 'True'.
                            if (loResponse != null)
                            {
                                lcQuery = "UPDATE SAM_LOB ";
                                lcQuery += "SET ";
                                lcQuery += "CLOB_NAME = N'{0}', ";
                                lcQuery += "CUPDATE_BY = '{1}', ";
                                lcQuery += "DUPDATE_DATE = GETDATE(), ";
                                lcQuery += "LACTIVE_FLAG = '{4}' ";
                                lcQuery += "WHERE CLOB_CODE = '{3}'";
                                // Placeholder {2} gets an argument that the text never references,
                                // because the update date comes from the server's GETDATE().
                                lcQuery = string.Format(lcQuery,
                                    escapeSql(item.CLOB_NAME),
                                    escapeSql(lcUserId),
                                    getDate(Conversions.ToString(loDate)),
                                    escapeSql(item.CLOB_CODE),
                                    true);

                                loDb.SqlExecNonQuery(lcQuery, loConn, false);
                            }
                            else
                            {
                                lcQuery = "INSERT INTO SAM_LOB (CLOB_CODE, CLOB_NAME, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE, LACTIVE_FLAG) ";
                                // The creation date comes from the DDATE parameter, while the
                                // update date comes from the server's GETDATE().
                                lcQuery += "VALUES ('{0}', N'{1}', '{2}', {3}, '{2}', GETDATE(), '{4}') ";
                                lcQuery = string.Format(lcQuery,
                                    escapeSql(item.CLOB_CODE),
                                    escapeSql(item.CLOB_NAME),
                                    escapeSql(lcUserId),
                                    getDate(Conversions.ToString(loDate)),
                                    true);

                                loDb.SqlExecNonQuery(lcQuery, loConn, false);
                            }

                            llRecordsCount += 1;
                        }

                        // The final status adds a sixth argument, 1, alongside the total row count
                        // and "Save Complete".
                        lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'";
                        lcQuery = string.Format(lcQuery,
                            escapeSql(poBatchProcessPar.Key.COMPANY_ID),
                            escapeSql(lcUserId),
                            escapeSql(poBatchProcessPar.Key.KEY_GUID.Trim()),
                            llRecordsCount,
                            "Save Complete",
                            1);

                        loDb.SqlExecNonQuery(lcQuery, loConn, true);
                        // Marks the scope to commit; the commit itself takes effect when the scope
                        // is disposed.
                        transaction.Complete();
                    }
                    finally
                    {
                        transaction.Dispose();
                    }
                }
            }
            catch (Exception ex)
            {
                R_Exception.Add(ex);
            }
            finally
            {
                if (loConn != null)
                {
                    if (loConn.State != System.Data.ConnectionState.Closed)
                        loConn.Close();
                    loConn.Dispose();
                    loConn = null;
                }
            }
            // Errors leave as a service exception, unlike the other methods, which use
            // ThrowExceptionIfErrors.
            R_Exception.ConvertAndThrowToServiceExceptionIfErrors();
        }

        /// <summary>
        /// Wraps an escaped date string in a SQL CONVERT call; for example, the input abc gives
        /// CONVERT(DATETIME, 'abc').
        /// </summary>
        private string getDate(string pcDate)
        {
            return string.Format("CONVERT(DATETIME, '{0}')", escapeSql(pcDate));
        }

        /// <summary>
        /// Doubles single quotes so a value can sit inside a quoted SQL literal; for example, A'B
        /// becomes A''B. A null value stays null, which string.Format writes as an empty string.
        /// </summary>
        private string escapeSql(object poValue)
        {
            return poValue == null ? null : poValue.ToString().Replace("'", "''");
        }

        /// <summary>
        /// Returns true when a SAM_LOB row with the given code exists; a failed query is rethrown
        /// rather than reported as false.
        /// </summary>
        public bool checkLOB(String pcLOBCode)
        {
            string lcQuery;
            R_Db loDB = new R_Db();
            R_Exception loException = new R_Exception();
            bool llRtn = false;

            try
            {
                lcQuery = "SELECT * ";
                lcQuery += "FROM ";
                lcQuery += "SAM_LOB (NOLOCK) ";
                lcQuery += "WHERE CLOB_CODE = '{0}' ";
                lcQuery = string.Format(lcQuery, escapeSql(pcLOBCode));
                SAM00200GridDTO loResult = loDB.SqlExecObjectQuery<SAM00200GridDTO>(lcQuery).FirstOrDefault();

                if (loResult != null)
                    llRtn = true;
            }
            catch (Exception ex)
            {
                loException.Add(ex);
            }

            loException.ThrowExceptionIfErrors();

            return llRtn;
        }
    }
}
