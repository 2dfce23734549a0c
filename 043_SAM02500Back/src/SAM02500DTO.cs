/*
 * Holds one GST_EMAIL_OUTBOX row for SAM02500Cls. Its property names match the columns that the
 * class's queries select. CUSER_NAME and CPROGRAM_NAME come from the user and program joins in
 * R_Display. Most dates are kept as strings, but DCREATE_DATE is a nullable DateTime.
 */
using R_BackEnd;
using System;

namespace SAM02500Back
{
	[Serializable]
	public class SAM02500DTO : R_DTOBase
	{
		public string CCOMPANY_ID { get; set; }
		public string CEMAIL_ID { get; set; }
		public string CEMAIL_FROM { get; set; }
		public string CEMAIL_TO { get; set; }
		public string CEMAIL_CC { get; set; }
		public string CEMAIL_BCC { get; set; }
		public string CEMAIL_SUBJECT { get; set; }
		public string CEMAIL_BODY { get; set; }
		public bool LFLAG_PRIORITY { get; set; }
		public string CVALID_UNTIL { get; set; }
		/// <summary>
		/// Written as 1 or 0 when an edit is saved. GetOutboxList returns only the rows where it is
		/// 1.
		/// </summary>
		public bool LFLAG_ERROR { get; set; }
		public string CERROR_MESSAGE { get; set; }
		public string CSTATUS { get; set; }
		public string CPROCESS_DATE { get; set; }
		public bool LFLAG_HTML { get; set; }
		public string CSMTP_ID { get; set; }
		public string CPROGRAM_ID { get; set; }
		public bool LFLAG_ACTIVE { get; set; }
		public string CSMTP_TYPE_ID { get; set; }
		public DateTime? DCREATE_DATE { get; set; }
		public string CUSER_ID { get; set; }
		public string CDATENOW { get; set; }
		public string CUSER_NAME { get; set; }
		public string CPROGRAM_NAME { get; set; }
	}
}
