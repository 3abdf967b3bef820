-- The stored procedures the program calls, as PostgreSQL functions: SP_X is sp_x, parameter @Name is
-- argument name. OUTPUT parameters are OUT arguments. The save procedures answer one row whose
-- retstatus is the status word the caller tests (DSReturn in CodeConstants.vb).
-- In plpgsql bodies #variable_conflict use_variable makes a bare name the argument; table columns
-- that share a name with an argument are written with their table alias.

-- Records a sign-in; loginid (OUTPUT @Loginid) is the new row's id.
CREATE FUNCTION sp_addlogdetails(userid int, computername varchar, logversion varchar, logas varchar,
                                 logmode int, OUT loginid int)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
BEGIN
    INSERT INTO mtloginlog (mtuser_id, computername, logversion, logas, logmode)
    VALUES (userid, computername, logversion, logas, logmode)
    RETURNING mtloginlog.loginid INTO loginid;
END $$;

-- Records the sign-out of a login (@Logtype is sent for clients only).
-- LOGOUTSUCCESS when the login exists, else ERRMODNOTALLOWED.
CREATE FUNCTION sp_updatelogdetails(loginid int, logmode int, logtype int DEFAULT NULL)
RETURNS TABLE(retstatus varchar)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
BEGIN
    UPDATE mtloginlog l SET logouttime = now(), logmode = logmode, logtype = coalesce(logtype, l.logtype)
    WHERE l.loginid = loginid;
    retstatus := CASE WHEN FOUND THEN 'LOGOUTSUCCESS' ELSE 'ERRMODNOTALLOWED' END;
    RETURN NEXT;
END $$;

-- Customer save (SaveCustDetails): id 0 adds, else modifies that customer; mode is the client type.
-- The caller commits only when a row comes back, so a refused save returns NO row: a code already
-- used by another customer of the type, or a modify of a missing id. Saved: LOGINSUCCESS.
CREATE FUNCTION sp_saveclientdetails(id int, code varchar, name varchar, contactname varchar, phone varchar,
                                     emailid varchar, address1 varchar, address2 varchar, address3 varchar,
                                     mode varchar)
RETURNS TABLE(retstatus varchar)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
BEGIN
    IF EXISTS (SELECT 1 FROM customer c WHERE c.ctclienttype = mode AND c.ctcode = code AND c.customerid <> id) THEN
        RETURN;
    END IF;
    IF id = 0 THEN
        INSERT INTO customer (ctcode, ctname, ctcontactname, ctphone, ctemailid, ctaddress1, ctaddress2, ctaddress3, ctclienttype)
        VALUES (code, name, contactname, phone, emailid, address1, address2, address3, mode);
    ELSE
        UPDATE customer c SET ctcode = code, ctname = name, ctcontactname = contactname, ctphone = phone,
            ctemailid = emailid, ctaddress1 = address1, ctaddress2 = address2, ctaddress3 = address3,
            ctclienttype = mode, ctlastupdate = now()
        WHERE c.customerid = id;
        IF NOT FOUND THEN
            RETURN;
        END IF;
    END IF;
    retstatus := 'LOGINSUCCESS';
    RETURN NEXT;
END $$;

-- Vessel save (SaveShipDetails): vessel_id 0 adds, else modifies.
-- ERRALREADYEXISTS: another vessel has the IMO code; ERRMODNOTALLOWED: no vessel with that id;
-- else LOGINSUCCESS.
CREATE FUNCTION sp_savevesseldetails(vessel_id int, imocode varchar, vesselcallsign varchar, vesselname varchar,
        vesselflag varchar, vesselyblt varchar, vesselclass varchar, vesseltype varchar, vesselownername varchar,
        vesselowneremailid varchar, vesselmobile varchar, vesseltelno varchar, vesselmastername varchar,
        vesselmasternationality varchar, vesselmasteremailid varchar, vesselmastercontact varchar,
        portoforigin varchar, portofarrival varchar, lastportcalled varchar, portcalledsno12 varchar,
        portcalledsno13 varchar, nextportcalled varchar, cargodesc varchar, vesselgrt int, vesselnrt int,
        vesseldwt int, vesselportdraft varchar, vesselhsdraft varchar, vesselecap varchar, vesselrfpt varchar,
        vesselspeed varchar)
RETURNS TABLE(retstatus varchar)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
BEGIN
    IF EXISTS (SELECT 1 FROM vesselprofile v WHERE v.imocode = imocode AND v.vessel_id <> vessel_id) THEN
        retstatus := 'ERRALREADYEXISTS';
    ELSIF vessel_id = 0 THEN
        INSERT INTO vesselprofile (imocode, vesselcallsign, vesselname, vesselflag, vesselyblt, vesselclass, vesseltype,
            vesselownername, vesselowneremailid, vesselmobile, vesseltelno, vesselmastername, vesselmasternationality,
            vesselmasteremailid, vesselmastercontact, portoforigin, portofarrival, lastportcalled, portcalledsno12,
            portcalledsno13, nextportcalled, cargodesc, vesselgrt, vesselnrt, vesseldwt, vesselportdraft, vesselhsdraft,
            vesselecap, vesselrfpt, vesselspeed)
        VALUES (imocode, vesselcallsign, vesselname, vesselflag, vesselyblt, vesselclass, vesseltype,
            vesselownername, vesselowneremailid, vesselmobile, vesseltelno, vesselmastername, vesselmasternationality,
            vesselmasteremailid, vesselmastercontact, portoforigin, portofarrival, lastportcalled, portcalledsno12,
            portcalledsno13, nextportcalled, cargodesc, vesselgrt, vesselnrt, vesseldwt, vesselportdraft, vesselhsdraft,
            vesselecap, vesselrfpt, vesselspeed);
        retstatus := 'LOGINSUCCESS';
    ELSE
        UPDATE vesselprofile v SET imocode = imocode, vesselcallsign = vesselcallsign, vesselname = vesselname,
            vesselflag = vesselflag, vesselyblt = vesselyblt, vesselclass = vesselclass, vesseltype = vesseltype,
            vesselownername = vesselownername, vesselowneremailid = vesselowneremailid, vesselmobile = vesselmobile,
            vesseltelno = vesseltelno, vesselmastername = vesselmastername,
            vesselmasternationality = vesselmasternationality, vesselmasteremailid = vesselmasteremailid,
            vesselmastercontact = vesselmastercontact, portoforigin = portoforigin, portofarrival = portofarrival,
            lastportcalled = lastportcalled, portcalledsno12 = portcalledsno12, portcalledsno13 = portcalledsno13,
            nextportcalled = nextportcalled, cargodesc = cargodesc, vesselgrt = vesselgrt, vesselnrt = vesselnrt,
            vesseldwt = vesseldwt, vesselportdraft = vesselportdraft, vesselhsdraft = vesselhsdraft,
            vesselecap = vesselecap, vesselrfpt = vesselrfpt, vesselspeed = vesselspeed, vessellastupdate = now()
        WHERE v.vessel_id = vessel_id;
        retstatus := CASE WHEN FOUND THEN 'LOGINSUCCESS' ELSE 'ERRMODNOTALLOWED' END;
    END IF;
    RETURN NEXT;
END $$;

-- Voyage save (SaveVoyageDetails, and SaveVoyageDetailsJson, which sends no igm_ready, igmno, igmdate):
-- igmid 0 adds, else modifies. Answers retstatus and the voyage's IgmID (0 when refused).
-- ERRALREADYEXISTS: another voyage of the agent port has the IMO vessel code and voyage no;
-- ERRMODNOTALLOWED: no voyage with that id; else LOGINSUCCESS.
-- A call without igm_ready is the JSON form's: it marks the voyage igmisjson = 1 and keeps the stored
-- IGM no, date and ready flag.
CREATE FUNCTION sp_savevoyagedetails(igmid int, agentportid int, jobno int, lighthousedues int, totalnolines int,
        jobdate date, custcode varchar, imovesselcode varchar, vesselcode varchar, voyageno varchar,
        vesseltype varchar, shiplinecode varchar, shipagentcode varchar, mastername varchar,
        portofarrival varchar, portoforigin varchar, lastportcalled varchar, portcalledsno12 varchar,
        portcalledsno13 varchar, cargodesc varchar, exparrdate timestamp, sbcargo varchar, shipstoredecl varchar,
        crewlistdecl varchar, passengerlist varchar, maritimedecl varchar, creweffectdecl varchar,
        cargodecl varchar, terminalocode varchar, icegateid varchar, multivoyage int,
        igm_ready int DEFAULT NULL, igmno int DEFAULT NULL, igmdate date DEFAULT NULL)
RETURNS TABLE(retstatus varchar, "IgmID" int)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
DECLARE
    isjson boolean := igm_ready IS NULL;
BEGIN
    "IgmID" := 0;
    IF EXISTS (SELECT 1 FROM igmmaster m WHERE m.agentportid = agentportid AND m.imovesselcode = imovesselcode
               AND m.voyageno = voyageno AND m.igmid <> igmid) THEN
        retstatus := 'ERRALREADYEXISTS';
    ELSIF igmid = 0 THEN
        INSERT INTO igmmaster (agentportid, jobno, jobdate, custcode, igmno, igmdate, imovesselcode, vesselcode,
            voyageno, vesseltype, shiplinecode, shipagentcode, mastername, portofarrival, portoforigin,
            lastportcalled, portcalledsno12, portcalledsno13, totalnolines, cargodesc, exparrdate, lighthousedues,
            sbcargo, shipstoredecl, crewlistdecl, passengerlist, creweffectdecl, maritimedecl, cargodecl,
            terminalocode, icegateid, multivoyage, igm_ready, igmisjson)
        VALUES (agentportid, jobno, jobdate, custcode, coalesce(igmno, 0), igmdate, imovesselcode, vesselcode,
            voyageno, vesseltype, shiplinecode, shipagentcode, mastername, portofarrival, portoforigin,
            lastportcalled, portcalledsno12, portcalledsno13, totalnolines, cargodesc, exparrdate, lighthousedues,
            sbcargo, shipstoredecl, crewlistdecl, passengerlist, creweffectdecl, maritimedecl, cargodecl,
            terminalocode, icegateid, multivoyage, coalesce(igm_ready, 0), CASE WHEN isjson THEN 1 ELSE 0 END)
        RETURNING igmmaster.igmid INTO "IgmID";
        retstatus := 'LOGINSUCCESS';
    ELSE
        UPDATE igmmaster m SET agentportid = agentportid, jobno = jobno, jobdate = jobdate, custcode = custcode,
            imovesselcode = imovesselcode, vesselcode = vesselcode, voyageno = voyageno, vesseltype = vesseltype,
            shiplinecode = shiplinecode, shipagentcode = shipagentcode, mastername = mastername,
            portofarrival = portofarrival, portoforigin = portoforigin, lastportcalled = lastportcalled,
            portcalledsno12 = portcalledsno12, portcalledsno13 = portcalledsno13, totalnolines = totalnolines,
            cargodesc = cargodesc, exparrdate = exparrdate, lighthousedues = lighthousedues, sbcargo = sbcargo,
            shipstoredecl = shipstoredecl, crewlistdecl = crewlistdecl, passengerlist = passengerlist,
            creweffectdecl = creweffectdecl, maritimedecl = maritimedecl, cargodecl = cargodecl,
            terminalocode = terminalocode, icegateid = icegateid, multivoyage = multivoyage,
            igmno = CASE WHEN isjson THEN m.igmno ELSE igmno END,
            igmdate = CASE WHEN isjson THEN m.igmdate ELSE igmdate END,
            igm_ready = CASE WHEN isjson THEN m.igm_ready ELSE igm_ready END,
            igmisjson = CASE WHEN isjson THEN 1 ELSE m.igmisjson END,
            lastupdate = now()
        WHERE m.igmid = igmid;
        IF FOUND THEN
            "IgmID" := igmid;
            retstatus := 'LOGINSUCCESS';
        ELSE
            retstatus := 'ERRMODNOTALLOWED';
        END IF;
    END IF;

    -- The names Form 3 and the voyage list show, from the pick lists.
    UPDATE igmmaster m SET
        (shortagentportname, agentportname, agentname, sitedesc) =
            (SELECT a.shortagentportname, a.agentportname, a.agentname, a.sitedesc
             FROM lstagentport a WHERE a.agentportid = m.agentportid),
        (vesselname, vesselflag, vesselmasternationality, vesselgrt, vesselnrt) =
            (SELECT v.vesselname, v.vesselflag, v.vesselmasternationality, v.vesselgrt, v.vesselnrt
             FROM vesselprofile v WHERE v.imocode = m.imovesselcode ORDER BY v.vessel_id DESC LIMIT 1),
        shiplinename = (SELECT c.ctname FROM customer c WHERE c.ctclienttype = 'TSMS' AND c.ctcode = m.shiplinecode LIMIT 1),
        terminaloperatorname = (SELECT c.ctname FROM customer c WHERE c.ctclienttype = 'TEOP' AND c.ctcode = m.terminalocode LIMIT 1),
        strportoforigin = (SELECT p.portname FROM lstportcountry p WHERE p.portcode = m.portoforigin LIMIT 1),
        strportofarrival = (SELECT p.portname FROM lstportcountry p WHERE p.portcode = m.portofarrival LIMIT 1),
        strlastportcalled = (SELECT p.portname FROM lstportcountry p WHERE p.portcode = m.lastportcalled LIMIT 1),
        strportcalledsno12 = (SELECT p.portname FROM lstportcountry p WHERE p.portcode = m.portcalledsno12 LIMIT 1),
        strportcalledsno13 = (SELECT p.portname FROM lstportcountry p WHERE p.portcode = m.portcalledsno13 LIMIT 1)
    WHERE m.igmid = "IgmID";
    RETURN NEXT;
END $$;

-- Cargo line save (SaveCargoLine): cargolineid 0 adds, else modifies.
-- CARGOEXISTS: another line of the IGM has the same line and sub-line no; ERRMODNOTALLOWED: no line
-- with that id; else LOGINSUCCESS.
CREATE FUNCTION sp_savecargodetails(cargolineid int, igmid int, jobno int, jobdate date, custcode varchar,
        imovesselcode varchar, vesselcode varchar, voyageno varchar, igmno varchar, igmdate date, lineno int,
        sublineno int, blno varchar, bldate date, portload varchar, portdest varchar, houseblno varchar,
        housebldate date, importercode int, importername varchar, impaddress1 varchar, impaddress2 varchar,
        impaddress3 varchar, nopycode int, nameofparty varchar, partyaddress1 varchar, partyaddress2 varchar,
        partyaddress3 varchar, natureofcargo varchar, itemtype varchar, cargomove varchar, portdischarge varchar,
        numberpack int, typepack varchar, grossweight numeric, unitofweight varchar, grossvolume numeric,
        unitvolume varchar, marksnum varchar, goodsdesc varchar, unocode varchar, imocode varchar,
        transitbondno varchar, carriercode varchar, mt varchar, mlocode varchar, igmclimporter int,
        igmclconsignee int)
RETURNS TABLE(retstatus varchar)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
DECLARE
    portloadname varchar := (SELECT p.portname FROM lstportcountry p WHERE p.portcode = portload LIMIT 1);
    portdestname varchar := (SELECT p.portname FROM lstportcountry p WHERE p.portcode = portdest LIMIT 1);
BEGIN
    IF EXISTS (SELECT 1 FROM cargodetails c WHERE c.igmid = igmid AND c.lineno = lineno AND c.sublineno = sublineno
               AND c.cargolineid <> cargolineid) THEN
        retstatus := 'CARGOEXISTS';
    ELSIF cargolineid = 0 THEN
        INSERT INTO cargodetails (igmid, jobno, jobdate, custcode, imovesselcode, vesselcode, voyageno, igmno, igmdate,
            lineno, sublineno, blno, bldate, portload, portdest, houseblno, housebldate, importercode, importername,
            impaddress1, impaddress2, impaddress3, nopycode, nameofparty, partyaddress1, partyaddress2, partyaddress3,
            natureofcargo, itemtype, cargomove, portdischarge, numberpack, typepack, grossweight, unitofweight,
            grossvolume, unitvolume, marksnum, goodsdesc, unocode, imocode, transitbondno, carriercode, mt, mlocode,
            igmclimporter, igmclconsignee, strportload, strportdest)
        VALUES (igmid, jobno, jobdate, custcode, imovesselcode, vesselcode, voyageno, igmno, igmdate,
            lineno, sublineno, blno, bldate, portload, portdest, houseblno, housebldate, importercode, importername,
            impaddress1, impaddress2, impaddress3, nopycode, nameofparty, partyaddress1, partyaddress2, partyaddress3,
            natureofcargo, itemtype, cargomove, portdischarge, numberpack, typepack, grossweight, unitofweight,
            grossvolume, unitvolume, marksnum, goodsdesc, unocode, imocode, transitbondno, carriercode, mt, mlocode,
            igmclimporter, igmclconsignee, portloadname, portdestname);
        retstatus := 'LOGINSUCCESS';
    ELSE
        UPDATE cargodetails c SET igmid = igmid, jobno = jobno, jobdate = jobdate, custcode = custcode,
            imovesselcode = imovesselcode, vesselcode = vesselcode, voyageno = voyageno, igmno = igmno,
            igmdate = igmdate, lineno = lineno, sublineno = sublineno, blno = blno, bldate = bldate,
            portload = portload, portdest = portdest, houseblno = houseblno, housebldate = housebldate,
            importercode = importercode, importername = importername, impaddress1 = impaddress1,
            impaddress2 = impaddress2, impaddress3 = impaddress3, nopycode = nopycode, nameofparty = nameofparty,
            partyaddress1 = partyaddress1, partyaddress2 = partyaddress2, partyaddress3 = partyaddress3,
            natureofcargo = natureofcargo, itemtype = itemtype, cargomove = cargomove, portdischarge = portdischarge,
            numberpack = numberpack, typepack = typepack, grossweight = grossweight, unitofweight = unitofweight,
            grossvolume = grossvolume, unitvolume = unitvolume, marksnum = marksnum, goodsdesc = goodsdesc,
            unocode = unocode, imocode = imocode, transitbondno = transitbondno, carriercode = carriercode, mt = mt,
            mlocode = mlocode, igmclimporter = igmclimporter, igmclconsignee = igmclconsignee,
            strportload = portloadname, strportdest = portdestname, lastupdate = now()
        WHERE c.cargolineid = cargolineid;
        retstatus := CASE WHEN FOUND THEN 'LOGINSUCCESS' ELSE 'ERRMODNOTALLOWED' END;
    END IF;
    RETURN NEXT;
END $$;

-- CharterMan position save (SaveChartVesselDetails): ct_vslid 0 adds, else modifies; the last update
-- is the time of the save. ERRALREADYEXISTS: on add, a position of the vessel with that mail date is
-- already there (not deleted); ERRMODNOTALLOWED: no position with that id; else LOGINSUCCESS.
CREATE FUNCTION sp_savechartvesseldetails(ct_vslid int, ct_doemail date, ct_vsltype varchar, ct_vslname varchar,
        ct_vslcountry varchar, ct_vslregion varchar, ct_vslcapacity int, ct_vslopenport varchar,
        ct_vslopendate date, ct_vslopendateplus int, ct_vslopendateminus int, ct_vslremarks varchar,
        ct_vslemail varchar, ct_vslcontact varchar, ct_vslcompany varchar, ct_vsldeleted boolean)
RETURNS TABLE(retstatus varchar)
LANGUAGE plpgsql
AS $$
#variable_conflict use_variable
BEGIN
    IF ct_vslid = 0 THEN
        IF EXISTS (SELECT 1 FROM cm_vsldetails v WHERE v.ct_vslname = ct_vslname AND v.ct_doemail = ct_doemail
                   AND NOT v.ct_vsldeleted) THEN
            retstatus := 'ERRALREADYEXISTS';
        ELSE
            INSERT INTO cm_vsldetails (ct_doemail, ct_vsltype, ct_vslname, ct_vslcountry, ct_vslregion, ct_vslcapacity,
                ct_vslopenport, ct_vslopendate, ct_vslopendateplus, ct_vslopendateminus, ct_vslremarks, ct_vslemail,
                ct_vslcontact, ct_vslcompany, ct_vsldeleted)
            VALUES (ct_doemail, ct_vsltype, ct_vslname, ct_vslcountry, ct_vslregion, ct_vslcapacity,
                ct_vslopenport, ct_vslopendate, ct_vslopendateplus, ct_vslopendateminus, ct_vslremarks, ct_vslemail,
                ct_vslcontact, ct_vslcompany, ct_vsldeleted);
            retstatus := 'LOGINSUCCESS';
        END IF;
    ELSE
        UPDATE cm_vsldetails v SET ct_doemail = ct_doemail, ct_vsltype = ct_vsltype, ct_vslname = ct_vslname,
            ct_vslcountry = ct_vslcountry, ct_vslregion = ct_vslregion, ct_vslcapacity = ct_vslcapacity,
            ct_vslopenport = ct_vslopenport, ct_vslopendate = ct_vslopendate, ct_vslopendateplus = ct_vslopendateplus,
            ct_vslopendateminus = ct_vslopendateminus, ct_vslremarks = ct_vslremarks, ct_vslemail = ct_vslemail,
            ct_vslcontact = ct_vslcontact, ct_vslcompany = ct_vslcompany, ct_vsldeleted = ct_vsldeleted,
            ct_vsllastupdate = now()
        WHERE v.ct_vslid = ct_vslid;
        retstatus := CASE WHEN FOUND THEN 'LOGINSUCCESS' ELSE 'ERRMODNOTALLOWED' END;
    END IF;
    RETURN NEXT;
END $$;
