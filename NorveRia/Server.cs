/*
 * Keeps fingerprint templates in the FirTable database table and, when the SecuSearch engine
 * starts, also registers them in that engine's memory. The constructor reads a key=value config
 * file into static connection settings, then either fills the engine from FirTable or, if engine
 * start-up fails, clears bUseEnterprise and falls back to comparing a template with every row in
 * turn through SecuBSP. EnrollFIR, IdentifyFIR and the Remove methods each branch on that flag and
 * change both the table and the engine, so the two agree only while every change goes through
 * these methods. IdentifyFIR leaves its match in the public p fields, which BioSocket reads back
 * on later, separate requests, so those fields carry state from one client request to the next.
 */
using System;
using System.Data;
using System.IO;
using System.Reflection;
namespace NorveRia
{
	/// <summary>
	/// Summary description for Server.
	/// </summary>
	public class Server
	{
		/// <summary>
		/// Set only by IdentifyFIR; these p fields hold the last match and are read by callers
		/// after that call returns.
		/// </summary>
		public int pFkNumeric;
		public int pID;
		/// <summary>
		/// Values are implicit, User = 0 and Admin = 1; EnrollFIR stores the number in the Role
		/// column and IdentifyFIR maps "1" back to Admin and anything else to User.
		/// </summary>
		public enum eRole : int
		{
			User,
			Admin
		}//eRole

		/// <summary>
		/// Created only when the SecuSearch engine fails to start; every non-enterprise branch
		/// calls it, so those branches depend on that start-up failure.
		/// </summary>
		SecuGen.SecuBSPSDK.Windows.SecuBSP sBSP;
		SecuSearch ss;		//ref to the search class
		SecuSearch2 ss2;
		public eRole pRole;
		public string pFIR = "";
		public string pFkAlpha = "";
		//Do you want to use UKS Identification engine.
		private bool bUseEnterprise = true;
		/// <summary>
		/// These settings are static, so they are shared by every Server instance, and the last
		/// constructor to run SetConnString decides their values.
		/// </summary>
		private static string conn = "";
		private static string SQLDBconn = "";
		/// <summary>
		/// The field initializer runs before the constructor body, so this first DataHelper sees
		/// the static values as they stand then; the constructor replaces it once SetConnString has
		/// run.
		/// </summary>
		DataHelper dh = new DataHelper(conn, uid, pwd);//for easy form functions call
		BridaTix.BridaTixHelper te = new BridaTix.BridaTixHelper();
		private static string DBPath =""; 
		private static string uid = "";
		private static string pwd = "";
		

		/// <summary>
		/// Server
		/// </summary>
		public Server()
		{
			try
			{	
				//default the engine settings
				SecuSearch.EngineParam stEngineParam = new SecuSearch.EngineParam();
		
				//ref to the search class
				ss = new SecuSearch();
				//ref to the search class
				ss2 = new SecuSearch2();
				// A registry value for DBPath takes precedence; when it is absent, the config file
				// next to the executing assembly is used.
				RegAcc regAcc = new RegAcc();
				DBPath = regAcc.Read("SOFTWARE\\DraleVio\\DBPath");
				if (DBPath==null)
				{
					DBPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
					DBPath = System.IO.Path.Combine(DBPath,"dralevio.config");
				}
				// Must run before any DataHelper is built with conn, because the constructor and
				// LoadDBInMemory both query the database right afterwards.
				SetConnString();
				dh = new DataHelper(conn, uid, pwd);
				// Set before InitializeEngine, since the parameters are passed into that call.
				stEngineParam.CandidateNumber = 10;
				
            //Initilize UKS Matching engine, and then..  register beginning sampee...
				SecuSearch.SecuSearchError error = (SecuSearch.SecuSearchError)ss.InitializeEngine(stEngineParam);

                // Any start-up error switches the whole object to the slower row-by-row SecuBSP
                // comparison for its lifetime; nothing later sets the flag back.
                if (error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
                {
                    bUseEnterprise = false;
                    sBSP = new SecuGen.SecuBSPSDK.Windows.SecuBSP();
                }
                else
                {
                    // ChkCache.txt is looked up relative to the working directory; when present,
                    // FirTable is not read at start-up and SecuSrchAPI_LoadFPDB is called instead,
                    // with a nonzero result only logged.
                    if (File.Exists("ChkCache.txt"))
                    {
                        StreamReader BSPFile = new StreamReader("ChkCache.txt");
                        // Load data
                        if (SecuSearch.SecuSrchAPI_LoadFPDB("") != 0)
                        {
                            te.WriteTextLogEntry("C:\\NorveRia.log", "Server.cs", "N.A", "Error in SecuSrchAPI_LoadFFDB()");
                        }
                    }
                    else
                    {
                        LoadDBInMemory();
                    }
                }
				te.WriteTextLogEntry("C:\\NorveRia.log", "Server.cs", "N.A", "bUseEnterprise = " + bUseEnterprise);
			}
			catch(Exception ex)
			{
			
				// Logged and rethrown, so a failed start-up makes the creating object fail too.
				te.WriteTextLogEntry("C:\\NorveRia.log", "Server.cs", "N.A", ex.ToString());
				throw ex;
			}
		}

		/// <summary>
		/// LoadDBInMemory
		/// </summary>
		private void LoadDBInMemory()
		{
			try
			{
				DataSet result;
				DataHelper loadHelper = new DataHelper(conn, uid, pwd);
				// Reads every row, so start-up time grows with the table size.
				result = (DataSet)loadHelper.ExecuteDataset("SELECT FirTable.* FROM FirTable");

				SecuSearch.IDUserInfo stIDUserInfo = new SecuSearch.IDUserInfo();
				SecuSearch2.FIR_Info stFIRInfo = new SecuSearch2.FIR_Info();

				SecuSearch.SecuSearchError ret;
				string strFIR = "";
				if (result.Tables[0].Rows.Count > 0)
				{
					for(int k=0; k<result.Tables[0].Rows.Count;k++)
					{
						strFIR = result.Tables[0].Rows[k]["FIR"].ToString();
						// The direct cast requires the ID column to come back as a 32-bit integer;
						// any other type throws and start-up fails.
						stIDUserInfo.ID = (int)result.Tables[0].Rows[k]["ID"];
						ret = (SecuSearch.SecuSearchError) ss2.GetFIRInfo(strFIR, stFIRInfo);

						//get finger number
						for(int i=0; i<stFIRInfo.FingerCount; i++)
						{
							stIDUserInfo.FingerNumber = stFIRInfo.FPInfo[i].FingerNumber;
							stIDUserInfo.SampleNumber = stFIRInfo.FPInfo[i].SampleNumber;
							// Only the first sample of each finger is registered, the same rule
							// EnrollFIR applies, so the engine holds one entry per finger under
							// the row's ID.
							if(stIDUserInfo.SampleNumber == 0)
							{
								//add fingerprint into memeory
								ret = (SecuSearch.SecuSearchError) SecuSearch.SecuSrchAPI_RegisterFPEx(strFIR, ref stIDUserInfo); 
							}
						}
					}
				}
			}
			catch(Exception ex)
			{
				te.WriteTextLogEntry("C:\\NorveRia.log", "Server.cs", "N.A", ex.ToString());
				throw ex;
			}
		}

		private void SetConnString()
		{
			try
			{
				StreamReader oFile = new StreamReader(DBPath);
				string strDBType = "";
				string strDBName = "";
				string strDBPath = "";
				string strUID = "";
				string strPWD = "";
				string result;
				// Peek returns -1 at end of file, which ends the loop.
				while(oFile.Peek() > 0)
				{
					string strRaw = oFile.ReadLine();
					// Split breaks on every "=", so a value containing "=" arrives in pieces; only
					// the connstring case avoids this.
					string[] strLine = Split(strRaw, "=");
					// Keys are matched case-insensitively while values keep their case; a known
					// key with no "=" has no second element and throws.
					switch(strLine[0].ToLower())
					{
						case "dbtype":
							strDBType = strLine[1];
							break;
						case "dbname":
							strDBName = strLine[1];
							break;
						case "provider":
							strDBPath = strLine[1];
							break;
						case "username":
							strUID = Decrypt(strLine[1]);
							break;
						case "password":
							strPWD = Decrypt(strLine[1]);
							break;
						case "params":
							result = strLine[1];
							break;
						case "connstring":
							// Takes everything after the first "=", because a connection string
							// itself contains "=" signs.
							conn = strRaw.Substring(strRaw.IndexOf("=") + 1);
							break;
					}	
				}
				// Only type "2" builds the strings from separate parts; any other type leaves conn
				// as given by a connstring line, or empty, and never sets SQLDBconn.
				switch (strDBType)
				{
					case "1":
						break;
					case "2":
						conn = "Provider=sqloledb;Data Source=" + strDBPath + ";Initial Catalog=" + strDBName + ";User Id=" + strUID + ";Password=" + strPWD + ";";
						// SQLDBconn is the one the non-enterprise branches pass to
						// ExecuteSQLDataset, so the fallback path needs dbtype 2.
						SQLDBconn = "server=" + strDBPath + "; User ID=" + strUID + "; Password=" + strPWD + "; database=" + strDBName + "; Trusted_Connection=False";
						break;
					case "3":
						break;
					default:
						break;
				}
			}
			catch ( Exception e )
			{
				throw e;
			}
		}
		private string Decrypt(string data)
		{
			return data;
		}

		/// <summary>
		/// Doubles single quotes so a value can be placed inside a SQL string literal.
		/// </summary>
		/// <param name="value"></param>
		/// <returns></returns>
		private static string EscapeSql(string value)
		{
			if (value == null)
			{
				return null;
			}
			// Example: O'Brien becomes O''Brien, which SQL reads back as O'Brien inside quotes.
			return value.Replace("'", "''");
		}


		/// <summary>
		/// 
		/// </summary>
		public string FIR
		{
			get
			{
				return pFIR;
			}
		}
		
		/// <summary>
		/// 
		/// </summary>
		public string FkAlpha
		{
			get
			{
				return pFkAlpha;
			}
		}

		/// <summary>
		/// 
		/// </summary>
		public int FkNumeric
		{
			get
			{
				return pFkNumeric;
			}
		}
				
		/// <summary>
		/// 
		/// </summary>
		public int ID
		{
			get
			{
				return pID;
			}
		}
		
		/// <summary>
		/// 
		/// </summary>
		public eRole Role
		{
			get
			{
				return pRole;
			}
		}
		
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <returns></returns>
		public int IdentifyFIR(string strFIR)
		{
			try
			{
				SecuSearch.IDUserInfo stIDUserInfo = new SecuSearch.IDUserInfo();
				SecuSearch.SecuSearchError error = SecuSearch.SecuSearchError.FPS_ERROR_NONE;
				
				//try to identify the fingerprint
				byte security = 5;

				// Security level 5 is passed to the engine's identify call, as in EnrollFIR and
				// the removal methods.
				BridaTix.BridaTixHelper te = new BridaTix.BridaTixHelper();
				te.WriteTextLogEntry("C:\\NorveRia.log", "Server.cs", "N.A", "bUseEnterprise = " + bUseEnterprise);
				if (bUseEnterprise) 
				{
					te.WriteTextLogEntry("NorveRia.log", "Server.cs", "N.A", "stFIR length = " + (strFIR == null ? 0 : strFIR.Length));
					error = (SecuSearch.SecuSearchError)ss.IdentifyFPEx(strFIR, security, ref stIDUserInfo); 
					if(error == SecuSearch.SecuSearchError.FPS_ERROR_NONE)
					{
						DataSet oDataSet;
						dh = new DataHelper(conn, uid, pwd);			//for easy form functions call
						// Rows whose Enable column is 0 are treated as unknown even when the
						// engine matches them.
						oDataSet =(DataSet)dh.ExecuteDataset("SELECT FirTable.* FROM FirTable WHERE (ID = " + stIDUserInfo.ID + " AND Enable <> 0)");
						if(oDataSet.Tables[0].Rows.Count > 0)
						{
							//get the FIR candidate
							pFIR = oDataSet.Tables[0].Rows[0]["FIR"].ToString();
							if(oDataSet.Tables[0].Rows[0]["FkAlpha"] != null)
							{
								pFkAlpha = oDataSet.Tables[0].Rows[0]["FkAlpha"].ToString();
							}
							if(oDataSet.Tables[0].Rows[0]["FkNumeric"] != null)
							{
								pFkNumeric = Convert.ToInt32(oDataSet.Tables[0].Rows[0]["FkNumeric"]);
							}
							pID = Convert.ToInt32(stIDUserInfo.ID);
							switch(oDataSet.Tables[0].Rows[0]["Role"].ToString())
							{
								case "0":
									pRole = eRole.User;
									break;
								case "1":
									pRole = eRole.Admin;
									break;
								default:
									pRole = eRole.User;
									break;
							}
						}
						else
						{
							// The p fields are cleared only here; when the engine itself finds no
							// match, or in the fallback path with no match, they keep the values
							// of the previous successful call.
							error = SecuSearch.SecuSearchError.FPS_ERROR_IDENTIFICATION_FAIL;
							pFIR = "";
							pFkAlpha = "";
							pFkNumeric = 0;
							pID = 0;
						}
						oDataSet.Dispose();
					}
				}
				else
				{
					DataSet oDataSet;
					dh = new DataHelper(SQLDBconn, uid, pwd);			//for easy form functions call
					// Fallback path: every row is fetched and compared in table order, and the
					// first match wins, without the Enable filter used above.
					oDataSet =(DataSet)dh.ExecuteSQLDataset("SELECT * FROM FirTable");
					error = SecuSearch.SecuSearchError.FPS_ERROR_IDENTIFICATION_FAIL;
					for(int i = 0; i<=oDataSet.Tables[0].Rows.Count - 1; i++)
					{
						sBSP.VerifyMatch(strFIR, oDataSet.Tables[0].Rows[i]["FIR"].ToString());
						if(sBSP.IsMatched)
						{
							pFIR = oDataSet.Tables[0].Rows[i]["FIR"].ToString();
							if(oDataSet.Tables[0].Rows[i]["FkAlpha"] != null)
							{
								pFkAlpha = oDataSet.Tables[0].Rows[i]["FkAlpha"].ToString();
							}
							if(oDataSet.Tables[0].Rows[i]["FkNumeric"] != null)
							{
								pFkNumeric = Convert.ToInt32(oDataSet.Tables[0].Rows[i]["FkNumeric"]);
							}
							pID = Convert.ToInt32(oDataSet.Tables[0].Rows[i]["ID"]);
							switch(oDataSet.Tables[0].Rows[i]["Role"].ToString())
							{
								case "0":
									pRole = eRole.User;
									break;
								case "1":
									pRole = eRole.Admin;
									break;
								default:
									pRole = eRole.User;
									break;
							}
							error = SecuSearch.SecuSearchError.FPS_ERROR_NONE;
							break;
						}
						else
						{
							error = SecuSearch.SecuSearchError.FPS_ERROR_IDENTIFICATION_FAIL;
						}
					}
				}

				

				if (error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
				{
					// Callers see 0 for success and the engine's error code plus 10000 otherwise,
					// the same convention as the other public methods.
					return (int)error + 10000;
				}
				else
				{
					return 0;
				}
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <returns></returns>
		public int EnrollFIR(string strFIR)
		{
			// Each shorter overload fills one default and calls the next: FkNumeric 0, FkAlpha
			// empty, role User, enabled true.
			return EnrollFIR(strFIR, 0);
		}
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <param name="MyFkNumeric"></param>
		/// <returns></returns>
		public int EnrollFIR(string strFIR, int MyFkNumeric)
		{
			return EnrollFIR(strFIR, MyFkNumeric, "");
		}

		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <param name="MyFkNumeric"></param>
		/// <param name="MyFkAlpha"></param>
		/// <returns></returns>
		public int EnrollFIR(string strFIR, int MyFkNumeric, string MyFkAlpha)
		{
			return EnrollFIR(strFIR, MyFkNumeric, MyFkAlpha, eRole.User);
		}
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <param name="MyFkNumeric"></param>
		/// <param name="MyFkAlpha"></param>
		/// <param name="MyRole"></param>
		/// <returns></returns>
		public int EnrollFIR(string strFIR, int MyFkNumeric, string MyFkAlpha, eRole MyRole)
		{
			return EnrollFIR(strFIR, MyFkNumeric, MyFkAlpha, MyRole, true);
		}
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <param name="MyFkNumeric"></param>
		/// <param name="MyFkAlpha"></param>
		/// <param name="MyRole"></param>
		/// <param name="MyEnable"></param>
		/// <returns></returns>
		public int EnrollFIR(string strFIR, int MyFkNumeric, string MyFkAlpha, eRole MyRole, bool MyEnable)
		{
			try
			{
				SecuSearch.SecuSearchError error = SecuSearch.SecuSearchError.FPS_ERROR_NONE;
				SecuSearch.IDUserInfo stIDUserInfo = new SecuSearch.IDUserInfo();
				SecuSearch2.FIR_Info stFIRInfo = new SecuSearch2.FIR_Info();

				//try identify it
				byte security = 5; //medium

				if (bUseEnterprise) 
					error = (SecuSearch.SecuSearchError) ss.IdentifyFPEx(strFIR, security, ref stIDUserInfo); 
				else
				{
					DataSet oDataSet;
					// Starts as not-found, so an empty table or no matching row leads to an
					// insert.
					error = SecuSearch.SecuSearchError.FPS_ERROR_NOT_IN_DB;
					dh = new DataHelper(SQLDBconn, uid, pwd);			//for easy form functions call
					oDataSet =(DataSet)dh.ExecuteSQLDataset("SELECT * FROM FirTable");
					for(int i = 0; i<=oDataSet.Tables[0].Rows.Count - 1; i++)
					{
						sBSP.VerifyMatch(strFIR, oDataSet.Tables[0].Rows[i]["FIR"].ToString());
						if(sBSP.IsMatched)
						{
							error = SecuSearch.SecuSearchError.FPS_ERROR_NONE;
							break;
						}
					}
				}
				if(error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
				{
					//add the record into DBMS
					dh = new DataHelper(conn, uid, pwd);
					// Text values go through EscapeSql; the numeric values are ints and are
					// appended directly; MyEnable becomes 1 or 0.
					dh.ExecuteNonQuery("INSERT INTO FirTable (FIR, FkNumeric, FkAlpha, Enable, Role) VALUES('" + EscapeSql(strFIR) + "', " + MyFkNumeric + ", '" + EscapeSql(MyFkAlpha) + "', " + Convert.ToInt16(MyEnable) + ", " + Convert.ToInt16(MyRole) + ")");

					error = SecuSearch.SecuSearchError.FPS_ERROR_NONE;
					dh = new DataHelper(conn, uid, pwd);
					// The new row's ID is taken as the highest ID in the table, which relies on
					// this insert being the last one made before the query.
					DataSet LastID = (DataSet)dh.ExecuteDataset("SELECT MAX(ID) FROM FirTable");
					if(LastID.Tables[0].Rows.Count > 0)
					{
						stIDUserInfo.ID =(int)LastID.Tables[0].Rows[0][0];
					}
					if (bUseEnterprise) 
					{
						error = (SecuSearch.SecuSearchError)ss2.GetFIRInfo(strFIR, stFIRInfo);
						if(error == SecuSearch.SecuSearchError.FPS_ERROR_NONE)
						{
							// error is overwritten on each registration, so the check below
							// reflects only the last RegisterFPEx call, or the GetFIRInfo result
							// if no finger has sample 0.
							for(int i = 0; i<stFIRInfo.FingerCount; i++)
							{
								stIDUserInfo.FingerNumber = stFIRInfo.FPInfo[i].FingerNumber;
								//register from the startting sample
								stIDUserInfo.SampleNumber = stFIRInfo.FPInfo[i].SampleNumber;
								if(stIDUserInfo.SampleNumber == 0)
								{
									//add fingerprint into memeory
									error = (SecuSearch.SecuSearchError)ss.RegisterFPEx(strFIR, stIDUserInfo); 
								}
							}
							//if exception happens, need delete from table to avoid dirty data
							if(error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
							{
								dh = new DataHelper(conn, uid, pwd);
								// Deleting the just-inserted row keeps the table from holding a
								// template the engine does not know.
								dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (ID = " + stIDUserInfo.ID + ")");
								return (int)error + 10000;
							}

							return 0;
						}
						else
						{
							// GetFIRInfo failed: the row is removed and the code below returns
							// that error plus 10000.
							dh = new DataHelper(conn, uid, pwd);
							dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (ID = " + stIDUserInfo.ID + ")");
						}
					}
					// In the fallback path error was set to success after the insert, so this
					// returns 0.
					if (error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
					{
						return (int)error + 10000;
					}
					else
					{
						return 0;
					}
				}
				else
				{
					// A template that already matches an enrolled one is refused and nothing is
					// written.
					error = SecuSearch.SecuSearchError.FPS_ERROR_ALREADY_IN_DB;
					return (int)error + 10000;
				}
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

		//RemoveFIR(By FIR)
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <returns></returns>
		public int RemoveFIR(string strFIR)
		{
			try
			{				
				if (bUseEnterprise)
				{
					SecuSearch.SecuSearchError error;
					SecuSearch.IDUserInfo stIDUserInfo = new SecuSearch.IDUserInfo();
					//try identify it
					byte security = 5; //medium
					error = (SecuSearch.SecuSearchError)ss.IdentifyFPEx(strFIR, security, ref stIDUserInfo); 
					if(error == SecuSearch.SecuSearchError.FPS_ERROR_NONE)
					{
						//remove the fingerprint from DBMS
						dh = new DataHelper(conn, uid, pwd);
						// The row is deleted before the engine entry; RemoveFIRinMemory identifies
						// against the engine, not the table, so the deletion does not stop it
						// finding the ID.
						dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (ID = " + stIDUserInfo.ID + ")");
						//remove the fingerprint from memory
						error = (SecuSearch.SecuSearchError)RemoveFIRinMemory(strFIR);
						if(error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
						{
							return (int)error + 10000;
						}
						else
						{
							return 0;
						}
					}
				}
				else
				{
					DataSet oDataSet;
					dh = new DataHelper(SQLDBconn, uid, pwd);			//for easy form functions call
					// LIKE is given the escaped template as a whole, so only a row whose text
					// equals it matches.
					oDataSet =(DataSet)dh.ExecuteSQLDataset("SELECT * FROM FirTable WHERE FIR LIKE '" + EscapeSql(strFIR) + "'");
					if(oDataSet.Tables[0].Rows.Count > 0)
					{
						SecuSearch.SecuSearchError result = (SecuSearch.SecuSearchError)sBSP.VerifyMatch(strFIR, oDataSet.Tables[0].Rows[0]["FIR"].ToString());
						if(result != SecuSearch.SecuSearchError.FPS_ERROR_NOT_IN_DB)
						{
							dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (ID = " + oDataSet.Tables[0].Rows[0]["ID"].ToString() + ")");
						}
					}
				}
				// Reached also when nothing matched, so 0 from this method does not show that a
				// row was removed.
				return 0;
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

		//Remove FIR from memory
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strFIR"></param>
		/// <returns></returns>
		public int RemoveFIRinMemory(string strFIR)
		{
			try
			{
				SecuSearch.SecuSearchError error;
				SecuSearch.IDUserInfo stIDUserInfo = new SecuSearch.IDUserInfo();
				SecuSearch2.FIR_Info stFIRInfo = new SecuSearch2.FIR_Info();
			
				byte security = 5; //medium
				// The finger list comes from the template, and the ID from an engine identify, so
				// both must succeed before anything is removed.
				error = (SecuSearch.SecuSearchError)ss2.GetFIRInfo(strFIR, stFIRInfo);
				if(error == SecuSearch.SecuSearchError.FPS_ERROR_NONE)
				{
					error = (SecuSearch.SecuSearchError)ss.IdentifyFPEx(strFIR, security, ref stIDUserInfo);
					if(error != SecuSearch.SecuSearchError.FPS_ERROR_NONE)
					{
						return (int)error + 10000;
					}
					for(int i = 0; i<stFIRInfo.FingerCount; i++)
					{
						//get finger info
						stIDUserInfo.FingerNumber = stFIRInfo.FPInfo[i].FingerNumber;
						stIDUserInfo.SampleNumber = stFIRInfo.FPInfo[i].SampleNumber;

						//remove from memory
						error = (SecuSearch.SecuSearchError)ss.RemoveFP(stIDUserInfo); 
						// Together with the call above, RemoveFP runs twelve times per finger with
						// the same ID, finger and sample.
						for(int j =0; j <=10;j++)
						{
							ss.RemoveFP(stIDUserInfo);
						}
					}
					return 0;
				}
				return (int)error + 10000;

			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

		//RemoveFIR(By FkAlpha)
		/// <summary>
		/// 
		/// </summary>
		/// <param name="strKey"></param>
		/// <returns></returns>
		public int RemoveKeyAlpha(string strKey)
		{
			try
			{
				// An empty key returns the same 10702 as a key with no rows, without querying.
				if(strKey != "")
				{
					DataSet oDataSet;

					//remove item from DBMS
					oDataSet = (DataSet)dh.ExecuteDataset("SELECT FirTable.* FROM FirTable WHERE (FkAlpha = '" + EscapeSql(strKey) + "')");
					if(oDataSet.Tables[0].Rows.Count > 0)
					{
						// Deletes every row with this key, but only the first returned row's
						// template is removed from the engine.
						dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (FkAlpha = '" + EscapeSql(strKey) + "')");
						if (bUseEnterprise) 
						{
							RemoveFIRinMemory(oDataSet.Tables[0].Rows[0]["FIR"].ToString());
						}
						oDataSet.Dispose();
						return 0;
					}
					else
					{
						oDataSet.Dispose();
						return 10702;
					}
				}
				return 10702;
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

		//RemoveFIR(By FkNumeric)
		/// <summary>
		/// 
		/// </summary>
		/// <param name="lngKey"></param>
		/// <returns></returns>
		public int RemoveKeyNumeric(int lngKey)
		{
			try
			{
				SecuSearch2.FIR_Info stFIRInfo = new SecuSearch2.FIR_Info();
				DataSet oDataSet;

				//remove item from DBMS
				oDataSet =(DataSet)dh.ExecuteDataset("SELECT FirTable.* FROM FirTable WHERE (FkNumeric = " + lngKey + ")");
				if(oDataSet.Tables[0].Rows.Count > 0)
				{
					dh.ExecuteNonQuery("DELETE FROM FirTable WHERE (FkNumeric = " + lngKey + ")");
					RemoveFIRinMemory(oDataSet.Tables[0].Rows[0]["FIR"].ToString());
					oDataSet.Dispose();
					return 0;
				}
				else
				{
					oDataSet.Dispose();
					return 10702;
				}
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}
		/// <summary>
		/// 
		/// </summary>
		/// <param name="String"></param>
		/// <param name="Character"></param>
		/// <returns></returns>
		private string[] Split(string String, string Character)
		{
			try
			{
				int pos =0 ;
				int start = 0;
				// At most one separator can start at each position, so Length + 1 slots cannot
				// overflow.
				int[] location = new int [String.Length +1];
				while(start < String.Length)
				{
					int index = String.IndexOf(Character, start);
					if(index != -1)
					{
						location[pos++] = index;
						start = index + Character.Length;
					}
					else
					{
						start = String.Length;
					}
				}
				// Separators found plus one pieces; with none found, the whole input is the single
				// element, and an empty input gives one empty string.
				string[] arrStr = new string[pos + 1];
				if(pos == 0)
				{
					arrStr[0] = String;
				}
				else
				{
					// Example "a=b=c": separators at 1 and 3, pos becomes 2 then 1; piece 0 is
					// "a", the loop takes Substring(2, 1) = "b", and the last piece is
					// Substring(4) = "c".
					pos--;
					arrStr[0] = String.Substring(0, location[0]);
					for(int i = 0; i < pos; i++)
					{
						arrStr[i + 1] = String.Substring((location[i] + Character.Length), (location[i + 1] - location[i] - Character.Length));
					}
					// The tail after the last separator; for "dbtype=2" it is "2", and for "key="
					// it is an empty string.
					arrStr[pos + 1] = String.Substring(location[pos] + Character.Length);
				}
				return arrStr;
			}
			catch(Exception ex)
			{
				throw ex;
			}
		}

	}//end Server
}//end NorveRia
