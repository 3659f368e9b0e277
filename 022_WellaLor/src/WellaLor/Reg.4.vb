' Builds a snapshot list of the module's setting fields in two passes by running detectuser under
' each value of the alluser flag and collecting the fields after each run. The first pass, with
' alluser False, adds the full set of fields. The second pass, with alluser True, adds only a
' smaller subset. The caller's alluser value is restored at the end, and detectuser is run once
' more.
Namespace WellaLor
Partial Public Module Reg
    ''' <summary>
    ''' Needs los and the setting fields to be shared module state. Whatever alluser held on entry
    ''' is what it holds on exit.
    ''' </summary>
    Public Sub detectsetting()
        ' Clearing first means each call rebuilds the snapshot from scratch, so repeated calls do
        ' not pile up entries and nos stays equal to one snapshot's size.
        los.Clear()

        ' The caller's mode is saved here because both passes below overwrite alluser.
        Dim sau As Boolean = alluser
        ' The first pass runs with alluser False. Everything added on the next line is read only
        ' after this detectuser call returns.
        alluser = False
        detectuser()

        ' Order matters: each field's position in los is its index, so anything that reads los by
        ' position depends on this exact sequence. Fields from AutoPlay, Drive and RestrictRun are
        ' mixed in at fixed spots.
        los.Add(dpe) : los.Add(lsc) : los.Add(bof) : los.Add(aud) : los.Add(ar) : los.Add(crash) : los.Add(ars) : los.Add(aet) : los.Add(aed) : los.Add(eal) : los.Add(dlau) : los.Add(d83nc) : los.Add(udma) : los.Add(ep) : los.Add(mft) : los.Add(sldc) : los.Add(ipll) : los.Add(cdcs) : los.Add(cdp) : los.Add(pte) : los.Add(act) : los.Add(be) : los.Add(rbo) : los.Add(hat) : los.Add(kat) : los.Add(kst) : los.Add(nss) : los.Add(cpf) : los.Add(pdasd) : los.Add(nvidiaoc) : los.Add(fxoc) : los.Add(dxdmmx) : los.Add(dxdagp) : los.Add(dxdws) : los.Add(dxdi) : los.Add(dxeps) : los.Add(dxsfr) : los.Add(dxeo) : los.Add(dxfnsl) : los.Add(dxdnsl) : los.Add(dxddp2) : los.Add(dxso) : los.Add(eblba) : los.Add(dtol) : los.Add(cdar) : los.Add(usbar) : los.Add(ncb) : los.Add(bmrus) : los.Add(wpd) : los.Add(bbs) : los.Add(wmptitle) : los.Add(ietitle) : los.Add(ts) : los.Add(tq) : los.Add(dtc) : los.Add(cmdfs) : los.Add(awr) : los.Add(npb) : los.Add(nfmru) : los.Add(ac) : los.Add(sdlf) : los.Add(beep) : los.Add(sgb) : los.Add(nrs) : los.Add(nldsc) : los.Add(windowshell) : los.Add(uihost) : los.Add(GinaDLL) : los.Add(lsass) : los.Add(temp) : los.Add(tmp) : los.Add(tempuser) : los.Add(tmpuser) : los.Add(sp) : los.Add(sfcd) : los.Add(SFCScan) : los.Add(sfcsp) : los.Add(dllcd) : los.Add(SfcQuota) : los.Add(AutoPlay.ndtar) : los.Add(AutoPlay.ndar) : los.Add(nvcm) : los.Add(nmmcv) : los.Add(cmst) : los.Add(cmct) : los.Add(cmmt) : los.Add(ecm) : los.Add(cmra) : los.Add(cmn) : los.Add(niow) : los.Add(cmdll) : los.Add(cmocx) : los.Add(cmax) : los.Add(cmhp) : los.Add(cmlp) : los.Add(cmdhere) : los.Add(msd) : los.Add(nssm) : los.Add(nunism) : los.Add(nsmmp) : los.Add(sml) : los.Add(nc) : los.Add(nsmh) : los.Add(nf) : los.Add(nr) : los.Add(nsmpl) : los.Add(nsmmsupl) : los.Add(ncg) : los.Add(nsmsf) : los.Add(nsmmd) : los.Add(nsmmpt) : los.Add(nsmmm) : los.Add(nrdm) : los.Add(nfm) : los.Add(smmc) : los.Add(nsmnp) : los.Add(nsmcp) : los.Add(nnc) : los.Add(nsf) : los.Add(ntcm) : los.Add(ntid) : los.Add(ebt) : los.Add(ltb) : los.Add(ntot) : los.Add(HideClock) : los.Add(mw) : los.Add(sd) : los.Add(ld) : los.Add(tf) : los.Add(nd) : los.Add(pdv) : los.Add(sit) : los.Add(ardrb) : los.Add(link) : los.Add(rsa) : los.Add(order) : los.Add(sis) : los.Add(mci) : los.Add(lbg) : los.Add(ls) : los.Add(lnc) : los.Add(lnt) : los.Add(aal) : los.Add(dun) : los.Add(dp) : los.Add(ddn) : los.Add(fal) : los.Add(iso) : los.Add(alc) : los.Add(lt) : los.Add(ams) : los.Add(swl) : los.Add(ddlun) : los.Add(admin) : los.Add(guest) : los.Add(user) : los.Add(wc) : los.Add(lp) : los.Add(ro) : los.Add(rorg) : los.Add(pid) : los.Add(efs) : los.Add(dgpo) : los.Add(drt) : los.Add(dtm) : los.Add(dsr) : los.Add(dc) : los.Add(ni) : los.Add(ForceGuest) : los.Add(nsct) : los.Add(nht) : los.Add(nrch) : los.Add(crdoe) : los.Add(dcmd) : los.Add(DisableMSI) : los.Add(cs) : los.Add(nsd) : los.Add(nrf) : los.Add(nwk) : los.Add(sm) : los.Add(dpdc) : los.Add(nad) : los.Add(ntc) : los.Add(nbc) : los.Add(menuband) : los.Add(nfmn) : los.Add(ndao) : los.Add(nwu) : los.Add(dia) : los.Add(dcp) : los.Add(download) : los.Add(ncp) : los.Add(fccp) : los.Add(npmc) : los.Add(nfo) : los.Add(forcenotbeshow) : los.Add(nfa) : los.Add(nst) : los.Add(ndcpl) : los.Add(ndsp) : los.Add(ntt) : los.Add(ndbp) : los.Add(ndssp) : los.Add(ssa) : los.Add(ndap) : los.Add(nvsc) : los.Add(ncc) : los.Add(nsc) : los.Add(nca) : los.Add(nckni) : los.Add(ssis) : los.Add(arpa) : los.Add(anp) : los.Add(arp) : los.Add(arwc) : los.Add(spad) : los.Add(afd) : los.Add(afn) : los.Add(afwu) : los.Add(nsi) : los.Add(nap) : los.Add(ndp) : los.Add(Drive.nd) : los.Add(Drive.nvod) : los.Add(RestrictRun.dr) : los.Add(RestrictRun.rr) : los.Add(allpath)

        ' The second pass switches alluser to True before calling detectuser again, so the second
        ' batch is read in that mode.
        alluser = True
        detectuser()

        ' Only this subset is recorded for the all-user pass, and it is appended after the whole
        ' first batch. The same field can therefore appear twice in los, once per pass.
        los.Add(nss) : los.Add(npb) : los.Add(nfmru) : los.Add(nrs) : los.Add(nldsc) : los.Add(AutoPlay.ndtar) : los.Add(AutoPlay.ndar) : los.Add(nvcm) : los.Add(nmmcv) : los.Add(ecm) : los.Add(nssm) : los.Add(nunism) : los.Add(nsmmp) : los.Add(sml) : los.Add(nc) : los.Add(nsmh) : los.Add(nf) : los.Add(nr) : los.Add(nsmpl) : los.Add(nsmmsupl) : los.Add(nsmsf) : los.Add(ncg) : los.Add(nsmmd) : los.Add(nsmmpt) : los.Add(nsmmm) : los.Add(nrdm) : los.Add(nfm) : los.Add(smmc) : los.Add(nsmnp) : los.Add(nsmcp) : los.Add(nnc) : los.Add(nsf) : los.Add(ntcm) : los.Add(ntid) : los.Add(ltb) : los.Add(ntot) : los.Add(HideClock) : los.Add(nd) : los.Add(ni) : los.Add(nsct) : los.Add(nht) : los.Add(nrch) : los.Add(crdoe) : los.Add(cs) : los.Add(nsd) : los.Add(nwk) : los.Add(sm) : los.Add(dpdc) : los.Add(nad) : los.Add(ntc) : los.Add(nbc) : los.Add(nwu) : los.Add(download) : los.Add(ncp) : los.Add(npmc) : los.Add(nfo) : los.Add(nfa) : los.Add(nst) : los.Add(ndcpl) : los.Add(ndsp) : los.Add(ntt) : los.Add(ndbp) : los.Add(ndssp) : los.Add(ssa) : los.Add(ndap) : los.Add(nca) : los.Add(nckni) : los.Add(arpa) : los.Add(anp) : los.Add(arp) : los.Add(arwc) : los.Add(spad) : los.Add(afd) : los.Add(afn) : los.Add(afwu) : los.Add(nsi) : los.Add(nap) : los.Add(ndp) : los.Add(RestrictRun.dr) : los.Add(RestrictRun.rr)

        ' The saved mode is put back before the final detectuser call, so that call runs under the
        ' caller's setting and not the True value from the second pass.
        alluser = sau
        ' nos holds the combined length of both batches, counted before the final detectuser call.
        nos = los.Count
        ' Runs detectuser one last time with the restored flag, so the fields are left as
        ' detectuser sets them for the caller's mode rather than the all-user pass.
        detectuser()
    End Sub
End Module
End Namespace
