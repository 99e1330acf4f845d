-- SyPret / AdminSyPret: PostgreSQL schema and first-run data (database type 2, TYPEBDD = 2).
--
-- Load it once into an empty database, connected as the database owner (or as postgres):
--   su postgres -c "psql -c \"CREATE ROLE sypret LOGIN PASSWORD 'sypret'\""
--   su postgres -c "psql -c 'CREATE DATABASE sypret OWNER sypret'"
--   PGPASSWORD=sypret psql -v ON_ERROR_STOP=1 -h localhost -U sypret -d sypret -f sypret.sql
-- (001_SyPret/sql/creer_base.sh does this.) Reconnect afterwards: the search_path set below
-- applies to new sessions.
--
-- The programs insert without column lists and read "select *" results by position, so the
-- column order of every table below is the order of the code's values. Columns that no SQL of
-- the programs names are named after what the code puts there, or reservN (N = position) when
-- that says nothing.
--
-- The type-2 SQL is Oracle-style. Where PostgreSQL reads it otherwise, schema sypret holds the
-- fix and comes first in the search path, before pg_catalog:
--   TO_DATE(text, format): PostgreSQL's drops the time; the programs' TO_DATE('d/m/yyyy h:m:s',
--   'DD/MM/YYYY HH24:MI:SS') must keep it.

-- Everything belongs to the database owner, also when postgres loads the file.
DO $$ BEGIN
    EXECUTE format('SET ROLE %I', (SELECT pg_get_userbyid(datdba) FROM pg_database WHERE datname = current_database()));
END $$;

CREATE SCHEMA IF NOT EXISTS sypret;

CREATE OR REPLACE FUNCTION sypret.to_date(text, text) RETURNS timestamp
    LANGUAGE sql STABLE
    AS $$ SELECT pg_catalog.to_timestamp($1, $2)::timestamp $$;

DO $$ BEGIN
    EXECUTE format('ALTER DATABASE %I SET search_path = sypret, pg_catalog, public', current_database());
END $$;
SET search_path = sypret, pg_catalog, public;

-- ===================================================================== settings (one row each)

CREATE TABLE public.configuration (
    devise varchar,             -- 0  currency of the installation
    util_cb integer,            -- 1  barcodes: 0 none, 1 used, 2 used and managed
    gest_rech integer,          -- 2  1: no duplicate serial numbers
    gest_stoc integer,          -- 3  start-up check state (see FrmPrincipale.CmdVa0_Click)
    nb_deci integer,            -- 4  decimals shown (2 to 4)
    limbs timestamp,            -- 5
    limsuprhisto timestamp,     -- 6  history purged up to
    limsuprcde timestamp,       -- 7  orders, repairs and loans purged up to
    limmvts timestamp,          -- 8
    util_be integer,            -- 9
    dd_be timestamp,            -- 10 numbering of BE documents: day and counter
    dnum_be integer,            -- 11
    dd_pr timestamp,            -- 12 numbering of loans: day and counter
    dnum_pr integer,            -- 13
    ireserv1 integer,           -- 14 last part barcode number
    textetyperel varchar,       -- 15 reminder text
    rspplages integer,          -- 16 1: financial management (rates)
    reserv17 integer,
    reserv18 integer,
    reserv19 integer,
    ireserv2 integer,           -- 20 1: signatures
    reserv21 integer,
    repechange varchar,         -- 22 exchange folder
    reserv23 integer,
    gestion_verif integer       -- 24 1: periodic checks
);

CREATE TABLE public.conf_email (
    typeenvoi integer,          -- 0  0 SMTP, 1 and 2 mail client, 3 other
    server_smtp varchar,
    numportsmtp integer,
    auth integer,
    user_smtp varchar,
    passw_smtp varchar,
    phrase_cde varchar,
    phrase_desti varchar,
    phrase_sujet varchar,
    phrase_corps varchar,
    phrase_attach varchar,
    phrase_fin varchar,
    phrase_cc varchar,
    reserv13 varchar,
    sep_desti varchar           -- 14
);

CREATE TABLE public.vocab (
    nom_elem varchar,           -- 0
    nom_zone varchar,           -- 1
    nom_mag varchar,            -- 2
    nom_adr varchar,            -- 3
    nom_felem varchar,          -- 4  equipment family
    nom_grfelem varchar,        -- 5  equipment group
    nom_cc varchar,             -- 6  cost centre
    nom_famp varchar,           -- 7
    nom_grfamp varchar,         -- 8
    nom_idelem varchar,         -- 9
    nom_idsecel varchar,        -- 10
    nom_idpiece varchar,        -- 11
    nom_num_serie varchar,      -- 12
    nom_configuration varchar   -- 13
);

CREATE TABLE public.relancesauto (
    gestrelauto integer,        -- 0
    gestrelanticip integer,
    nbjanticip integer,
    reljourret integer,
    relquotid integer,
    txtrelanticip varchar,
    txtreljourret varchar,
    txtrelquotid varchar,
    ddernctrlrel timestamp      -- 8  day of the last reminder run
);

CREATE TABLE public.utilisateurs (
    id_util varchar,
    nom varchar,
    prenom varchar,
    mdp varchar,
    reserv4 integer,
    reserv5 integer,
    droits varchar,             -- 6  one character per right, read with Mid
    dr_admin integer,
    numtel varchar,
    numport varchar,
    email varchar,
    imprime integer             -- 11
);

CREATE TABLE public.mod_cb (
    id_modcb varchar,
    rg_mod integer,
    codif integer,
    t_pap integer,
    o_pap integer,
    nblignes integer,
    nbcol integer,
    larg_etiq numeric,
    ht_etiq numeric,
    marge_sup numeric,
    marge_gau numeric,
    esp_hz numeric,
    esp_vert numeric,
    ht_barres numeric,
    v_barres integer,
    v_cbarres integer,
    v_id integer,
    v_des integer,
    v_reffab integer,
    v_adr integer,
    v_chpl integer,
    v_ns integer,
    v_config integer
);

CREATE TABLE public.modeles_imp (
    modele varchar,
    fichier varchar,
    num_mod integer
);

-- ===================================================================== dictionaries

CREATE TABLE public.etats (id_etat varchar, des_etat varchar, etatutil integer);
CREATE TABLE public.marques (id_marque varchar, lib_marque varchar);
CREATE TABLE public.habilitations (id_habilitation varchar, des_habilitation varchar, alerte_empr varchar);
CREATE TABLE public.metiers_tiers (id_mt varchar, lib_mt varchar);
CREATE TABLE public.devises (id_devise varchar, v_change numeric);
CREATE TABLE public.intervenants (
    idinterv varchar, nominterv varchar, printerv varchar, reminterv varchar,
    numtel varchar, numport varchar, email varchar, present integer
);
CREATE TABLE public.frequences (id_freq varchar, valf numeric, type_vf integer, valj numeric);
CREATE TABLE public.u_stocks (id_unit varchar, des_unit varchar, val_conv numeric);
CREATE TABLE public.affaires (id_affaire varchar, lib_affaire varchar, liblgaff varchar, etataff integer);
CREATE TABLE public.zmag (id_zmag varchar, lib_zmag varchar);
CREATE TABLE public.centre_charge (id_cc varchar, des_cc varchar);
CREATE TABLE public.adr_fact (id_adrfact varchar, adresse varchar, cp varchar, ville varchar, pays varchar, reserv5 varchar);
CREATE TABLE public.adr_livr (id_adrlivr varchar, adresse varchar, cp varchar, ville varchar, pays varchar, reserv5 varchar);

-- the two group/family trees
CREATE TABLE public.gr_felem (id_grpfam varchar, des_grpfam varchar);
CREATE TABLE public.felem (id_grpfam varchar, id_felem varchar, des_felem varchar);
CREATE TABLE public.grf_pieces (id_grfp varchar, des_grfp varchar);
CREATE TABLE public.fpieces (id_grfp varchar, id_fp varchar, lib_fp varchar);

-- ===================================================================== equipment, third parties

CREATE TABLE public.elements (
    id_elem varchar,            -- 0
    pn1 varchar, pn2 varchar, pn3 varchar, pn4 varchar, pn5 varchar, pn6 varchar,
    id_grpfam varchar,          -- 7
    id_felem varchar,
    id_second varchar,
    des_elem varchar,           -- 10
    niv integer,
    comm varchar,
    utilisable integer,         -- 13
    ref_compta varchar,
    reserv15 integer,
    numtel varchar,
    numport varchar,
    email varchar,
    reserv19 integer,
    int_ext integer,            -- 20
    reserv21 integer,
    emailsh varchar,
    f_image varchar             -- 23
);
CREATE TABLE public.est_habilite (id_habilitation varchar, id_elem varchar);

CREATE TABLE public.tiers (
    id_tiers varchar,           -- 0
    id_devise varchar,
    nom_tiers varchar,
    id_compta varchar,
    adresse varchar,
    cp varchar,
    ville varchar,
    pays varchar,
    numtel varchar,
    numfax varchar,
    email varchar,              -- 10
    delai numeric,
    comm varchar,
    c_paie varchar,
    c_livr varchar,
    v_remise numeric,
    v_tva numeric,
    fourni integer,             -- 17 supplier
    presta integer,             -- 18 service provider
    transport integer,
    siret varchar,              -- 20
    code_ape varchar,
    tva_intra varchar
);
CREATE TABLE public.contacts (
    id_tiers varchar, nom_ct varchar, prenom_ct varchar, fonction_ct varchar,
    numtel varchar, numport varchar, numfax varchar, email varchar
);
CREATE TABLE public.metiers_de (id_tiers varchar, id_mt varchar);
CREATE TABLE public.be (num_be varchar, id_tiers varchar);

-- ===================================================================== parts, stores, stock

CREATE TABLE public.pieces (
    id_piece varchar,           -- 0
    id_unit varchar,
    id_grfp varchar,
    id_fp varchar,
    id_marque varchar,
    des_piece varchar,          -- 5
    cbarres varchar,
    comm varchar,
    champ_cb varchar,
    ref_fab varchar,
    prix numeric,               -- 10
    qte_stock numeric,
    reserv12 numeric, reserv13 numeric, reserv14 numeric,
    reserv15 numeric, reserv16 numeric, reserv17 numeric,
    qt_cde numeric,             -- 18 ordered
    qt_pcde numeric,            -- 19 requested (pre-order)
    f_image varchar,            -- 20
    defmag varchar,
    defadr varchar,
    unicite integer,            -- 23 1: tracked by serial number
    coutpret numeric,
    qt_dispo numeric,           -- 25
    qt_pret numeric,
    qt_repa numeric,
    idinterv varchar,
    id_freq varchar,
    repertoire varchar,         -- 30
    reserv31 numeric,
    reserv32 varchar
);
CREATE TABLE public.necessite (id_habilitation varchar, id_piece varchar);
CREATE TABLE public.catalogues (
    id_tiers varchar, id_piece varchar, prix_cat numeric, v_remise numeric, devise varchar,
    delai numeric, ref_tiers varchar, id_unite varchar, vconv_u numeric, v_tva numeric,
    commentaire varchar, reserv11 numeric
);

CREATE TABLE public.magasins (id_mag varchar, id_zmag varchar, lib_mag varchar);
CREATE TABLE public.ad_stockage (id_mag varchar, id_adr varchar, des_adr varchar);
CREATE TABLE public.stock (id_piece varchar, id_mag varchar, id_adr varchar, qte_stockee numeric);

CREATE TABLE public.uniques (
    id_piece varchar,           -- 0
    num_serie varchar,
    id_etat varchar,
    id_mag varchar,
    id_adr varchar,
    configuration varchar,      -- 5
    etatutil integer,
    datcq timestamp,
    elemreserv varchar,
    coutpret numeric,
    dateacq timestamp,          -- 10
    prixha numeric,
    reserv12 varchar,
    etat_u integer,             -- 13 0 available, 1 on loan, 2 in repair, 3 in check
    remunique varchar,
    id_tiers varchar,           -- 15
    id_freq varchar,
    verifactive integer,
    dprochverif timestamp,
    nbpractuel integer,
    idinterv varchar,           -- 20
    reserv21 integer,
    enlocation integer,         -- 22 rented in
    dretloca timestamp,
    reserv24 varchar
);

CREATE TABLE public.mvts_pieces (
    id_piece varchar,           -- 0
    objet varchar,
    date_ev timestamp,
    qte numeric,
    qte_stock numeric,          -- 4  stock after the movement
    prix numeric,               -- 5  price
    element varchar,
    numcde varchar,
    nligne integer,             -- 8  line number in the order, loan or repair
    idmag varchar,
    idadr varchar,              -- 10
    id_interv varchar,
    reserv12 varchar,
    numpr varchar,
    idrepa varchar,
    type_mvt integer,           -- 15 kind of movement
    reserv16 varchar,
    numserie varchar,
    numconfig varchar,
    idetat varchar,
    remavant varchar,           -- 20
    remapres varchar,
    id_util varchar
);

-- ===================================================================== orders

CREATE TABLE public.commandes (
    n_cde varchar,              -- 0
    reserv1 varchar,
    id_devise varchar,
    id_tiers varchar,
    id_cc varchar,
    id_adrfact varchar,         -- 5
    id_adrlivr varchar,
    comm varchar,
    dcde timestamp,
    dlivrdem timestamp,
    emetteur varchar,           -- 10
    nomdestitiers varchar,
    priorite integer,
    etat_cde integer,
    mt_cde numeric,
    remise numeric,             -- 15
    mtav_ded numeric,
    frais_cde numeric,
    v_tva numeric,
    c_paie varchar,
    c_livr varchar,             -- 20
    reserv21 numeric,
    dt_offre timestamp,
    offre varchar,
    reserv24 varchar,
    d_fact timestamp,           -- 25
    reffact varchar,
    mt_fact numeric,
    mt_paye numeric,
    rem_interne varchar,
    num_cpta varchar,           -- 30
    v_change numeric,
    reserv32 numeric,
    reserv33 numeric
);

CREATE TABLE public.lignes (
    n_cde varchar,              -- 0
    id_ligne integer,
    id_piece varchar,
    id_unit varchar,
    reserv4 varchar, reserv5 varchar, reserv6 varchar,
    dlprev timestamp,           -- 7
    type_ligne integer,
    vol_cde numeric,
    prix numeric,               -- 10
    v_remise numeric,
    v_tva numeric,
    ref_tiers varchar,
    comm varchar,
    qt_livr numeric,            -- 15
    qt_alivrer numeric,
    vconv_u numeric,
    dd_livr timestamp,
    qtefact numeric,
    lib_mo varchar,             -- 20
    mt_prev numeric,
    mt_actu numeric,
    mt_fact numeric,
    reserv24 numeric
);

-- ===================================================================== repairs and checks

CREATE TABLE public.reparations (
    id_repa varchar, id_tiers varchar, objet varchar, comm varchar,
    etat integer,               -- 4
    dc_repa timestamp, dd_repaprev timestamp, dr_repadem timestamp,
    coutrepa numeric, id_devise varchar, v_change numeric,
    type_rep integer,           -- 11 0 repair, 1 check
    refdoc varchar
);

CREATE TABLE public.lignes_repa (
    id_repa varchar,            -- 0
    nl_repa integer,
    id_piece varchar,
    id_etatav varchar,
    id_etatap varchar,
    objet varchar,              -- 5
    etat integer,
    ddrep_reel timestamp,
    drrep_dem timestamp,
    drrep_reel timestamp,
    remavant varchar,           -- 10
    remapres varchar,
    numserie varchar,
    numconfig varchar,
    coutrepa numeric,
    refdoc varchar              -- 15
);
-- the return lines of a sent batch are its lines
CREATE VIEW public.lignes_retour AS SELECT * FROM public.lignes_repa;

-- ===================================================================== loans

CREATE TABLE public.prets (
    id_elem varchar,            -- 0
    num_pr varchar,
    id_affaire varchar,
    n_ext_bs varchar,
    reserv4 varchar,
    objet varchar,              -- 5
    comm varchar,
    dcrea_bs timestamp,
    ddprdem timestamp,
    drprdem timestamp,
    priorite numeric,           -- 10
    etat integer,               -- 11 0 created, 1 out, 2 returned, 3 settled
    reserv12 varchar,
    type_bs integer,            -- 13 kind of slip: 0 from a booking, 1 slip, 2 quick loan
    nfacture varchar,
    mtfacture numeric,          -- 15
    v_tva numeric,
    mtpaye numeric,
    coutplus1 numeric,
    reserv19 numeric,
    remise1 numeric,            -- 20
    explicct1 varchar,
    reserv22 varchar,
    explicremise1 varchar,
    mtcaution numeric,
    id_util varchar,            -- 25
    idinterv varchar,
    reserv27 numeric,
    reserv28 numeric,
    nbrelanticip integer,
    ddernrelauto timestamp      -- 30
);

CREATE TABLE public.lignes_prets (
    id_elem varchar,            -- 0
    num_pr varchar,
    nl_pr integer,
    id_piece varchar,
    id_mag varchar,
    id_adr varchar,             -- 5
    qte_pr numeric,
    objet varchar,
    qs_pr numeric,
    etat integer,
    dd_pr_reel timestamp,       -- 10
    cout numeric,
    pctrempret numeric,
    qretour numeric,
    numserie varchar,
    numconfig varchar,          -- 15
    ddate timestamp,
    dd_pr_dem timestamp,
    dr_pr_dem timestamp,
    dr_pr_reel timestamp,
    comdep varchar,             -- 20
    comret varchar,
    id_etat_av varchar,
    id_etat_apr varchar,
    reserv24 numeric
);

CREATE TABLE public.adr_bs (
    id_elem varchar, num_pr varchar, nl_pr integer, id_mag varchar, id_adr varchar,
    qte_sort numeric, d_sort timestamp, prix numeric
);

CREATE TABLE public.relances (
    id_elem varchar,            -- 0
    num_pr varchar,
    dateh timestamp,
    idinterv varchar,
    desti varchar,              -- 4  borrower
    etatrel integer,            -- 5  1: answered
    reserv6 integer,
    reserv7 integer,
    sujet varchar,              -- 8  mail subject
    daterep timestamp,
    corps varchar,              -- 10 mail body
    adresses varchar,           -- 11 mail recipients
    texterep varchar
);

-- imported issues and returns waiting to be posted
CREATE TABLE public.pieces_sorties (
    id_piece varchar,           -- 0
    dh_sortie timestamp,
    id_etat varchar,
    objet varchar,
    qte numeric,
    element varchar,            -- 5
    idmag varchar,
    idadr varchar,
    idpr varchar,
    numserie varchar,
    numconfig varchar,          -- 10
    id_interv varchar,
    unicite integer,
    reserv13 varchar,
    dhretour timestamp
);

CREATE TABLE public.retours (
    id_piece varchar,           -- 0
    dh_retour timestamp,
    id_etat varchar,
    idpr varchar,
    element varchar,
    qte_sort numeric,           -- 5
    id_interv varchar,
    numserie varchar,
    numconfig varchar,
    reserv9 varchar,
    idmag varchar,              -- 10
    idadr varchar,
    unicite integer,
    commentaire varchar
);

-- ===================================================================== keys and references

-- Keys: an insert with an empty (null) or repeated code is refused, and the program shows its
-- error message.
ALTER TABLE public.utilisateurs ADD PRIMARY KEY (id_util);
ALTER TABLE public.mod_cb ADD PRIMARY KEY (id_modcb);
ALTER TABLE public.etats ADD PRIMARY KEY (id_etat);
ALTER TABLE public.marques ADD PRIMARY KEY (id_marque);
ALTER TABLE public.habilitations ADD PRIMARY KEY (id_habilitation);
ALTER TABLE public.metiers_tiers ADD PRIMARY KEY (id_mt);
ALTER TABLE public.devises ADD PRIMARY KEY (id_devise);
ALTER TABLE public.intervenants ADD PRIMARY KEY (idinterv);
ALTER TABLE public.frequences ADD PRIMARY KEY (id_freq);
ALTER TABLE public.u_stocks ADD PRIMARY KEY (id_unit);
ALTER TABLE public.affaires ADD PRIMARY KEY (id_affaire);
ALTER TABLE public.zmag ADD PRIMARY KEY (id_zmag);
ALTER TABLE public.centre_charge ADD PRIMARY KEY (id_cc);
ALTER TABLE public.adr_fact ADD PRIMARY KEY (id_adrfact);
ALTER TABLE public.adr_livr ADD PRIMARY KEY (id_adrlivr);
ALTER TABLE public.gr_felem ADD PRIMARY KEY (id_grpfam);
ALTER TABLE public.felem ADD PRIMARY KEY (id_grpfam, id_felem);
ALTER TABLE public.grf_pieces ADD PRIMARY KEY (id_grfp);
ALTER TABLE public.fpieces ADD PRIMARY KEY (id_grfp, id_fp);
ALTER TABLE public.elements ADD PRIMARY KEY (id_elem);
ALTER TABLE public.tiers ADD PRIMARY KEY (id_tiers);
ALTER TABLE public.pieces ADD PRIMARY KEY (id_piece);
ALTER TABLE public.magasins ADD PRIMARY KEY (id_mag);
ALTER TABLE public.ad_stockage ADD PRIMARY KEY (id_mag, id_adr);
ALTER TABLE public.commandes ADD PRIMARY KEY (n_cde);
ALTER TABLE public.reparations ADD PRIMARY KEY (id_repa);
ALTER TABLE public.prets ADD PRIMARY KEY (id_elem, num_pr);

-- References: a record is not deleted while rows use it (the program then shows message 73),
-- and a changed code carries over to the rows that use it. The program clears some uses itself
-- before a delete (staff, frequencies, zones, cost centres, addresses) and follows a renamed
-- code itself in history and pending imports (mvts_pieces, pieces_sorties, retours), which
-- therefore have no reference. The lines of an order, a repair batch or a loan, a loan's issue
-- locations and reminders, and a third party's or element's own lists go with their record.
ALTER TABLE public.magasins ADD FOREIGN KEY (id_zmag) REFERENCES public.zmag (id_zmag) ON UPDATE CASCADE;
ALTER TABLE public.ad_stockage ADD FOREIGN KEY (id_mag) REFERENCES public.magasins (id_mag) ON UPDATE CASCADE;
ALTER TABLE public.stock ADD FOREIGN KEY (id_mag, id_adr) REFERENCES public.ad_stockage (id_mag, id_adr) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (id_mag, id_adr) REFERENCES public.ad_stockage (id_mag, id_adr) ON UPDATE CASCADE;
ALTER TABLE public.stock ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE;
ALTER TABLE public.lignes ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE;
ALTER TABLE public.lignes_prets ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE;
ALTER TABLE public.lignes_repa ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE;
ALTER TABLE public.catalogues ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.necessite ADD FOREIGN KEY (id_piece) REFERENCES public.pieces (id_piece) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.pieces ADD FOREIGN KEY (id_marque) REFERENCES public.marques (id_marque) ON UPDATE CASCADE;
ALTER TABLE public.pieces ADD FOREIGN KEY (id_unit) REFERENCES public.u_stocks (id_unit) ON UPDATE CASCADE;
ALTER TABLE public.pieces ADD FOREIGN KEY (id_freq) REFERENCES public.frequences (id_freq) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (id_freq) REFERENCES public.frequences (id_freq) ON UPDATE CASCADE;
ALTER TABLE public.pieces ADD FOREIGN KEY (idinterv) REFERENCES public.intervenants (idinterv) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (idinterv) REFERENCES public.intervenants (idinterv) ON UPDATE CASCADE;
ALTER TABLE public.prets ADD FOREIGN KEY (idinterv) REFERENCES public.intervenants (idinterv) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (id_etat) REFERENCES public.etats (id_etat) ON UPDATE CASCADE;
ALTER TABLE public.necessite ADD FOREIGN KEY (id_habilitation) REFERENCES public.habilitations (id_habilitation) ON UPDATE CASCADE;
ALTER TABLE public.est_habilite ADD FOREIGN KEY (id_habilitation) REFERENCES public.habilitations (id_habilitation) ON UPDATE CASCADE;
ALTER TABLE public.est_habilite ADD FOREIGN KEY (id_elem) REFERENCES public.elements (id_elem) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.metiers_de ADD FOREIGN KEY (id_mt) REFERENCES public.metiers_tiers (id_mt) ON UPDATE CASCADE;
ALTER TABLE public.metiers_de ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.contacts ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.catalogues ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.commandes ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE;
ALTER TABLE public.reparations ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE;
ALTER TABLE public.uniques ADD FOREIGN KEY (id_tiers) REFERENCES public.tiers (id_tiers) ON UPDATE CASCADE;
ALTER TABLE public.tiers ADD FOREIGN KEY (id_devise) REFERENCES public.devises (id_devise) ON UPDATE CASCADE;
ALTER TABLE public.commandes ADD FOREIGN KEY (id_devise) REFERENCES public.devises (id_devise) ON UPDATE CASCADE;
ALTER TABLE public.reparations ADD FOREIGN KEY (id_devise) REFERENCES public.devises (id_devise) ON UPDATE CASCADE;
ALTER TABLE public.catalogues ADD FOREIGN KEY (devise) REFERENCES public.devises (id_devise) ON UPDATE CASCADE;
ALTER TABLE public.commandes ADD FOREIGN KEY (id_cc) REFERENCES public.centre_charge (id_cc) ON UPDATE CASCADE;
ALTER TABLE public.commandes ADD FOREIGN KEY (id_adrfact) REFERENCES public.adr_fact (id_adrfact) ON UPDATE CASCADE;
ALTER TABLE public.commandes ADD FOREIGN KEY (id_adrlivr) REFERENCES public.adr_livr (id_adrlivr) ON UPDATE CASCADE;
ALTER TABLE public.lignes ADD FOREIGN KEY (n_cde) REFERENCES public.commandes (n_cde) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.lignes_repa ADD FOREIGN KEY (id_repa) REFERENCES public.reparations (id_repa) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.prets ADD FOREIGN KEY (id_elem) REFERENCES public.elements (id_elem) ON UPDATE CASCADE;
ALTER TABLE public.prets ADD FOREIGN KEY (id_affaire) REFERENCES public.affaires (id_affaire) ON UPDATE CASCADE;
ALTER TABLE public.lignes_prets ADD FOREIGN KEY (id_elem, num_pr) REFERENCES public.prets (id_elem, num_pr) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.adr_bs ADD FOREIGN KEY (id_elem, num_pr) REFERENCES public.prets (id_elem, num_pr) ON UPDATE CASCADE ON DELETE CASCADE;
ALTER TABLE public.relances ADD FOREIGN KEY (id_elem, num_pr) REFERENCES public.prets (id_elem, num_pr) ON UPDATE CASCADE ON DELETE CASCADE;

-- ===================================================================== first-run data

-- A new installation: gest_stoc 0 and limmvts empty, so the start-up check begins its period
-- at the first sign-in (FrmPrincipale.CmdVa0_Click). Nothing purged yet; counters at zero.
INSERT INTO public.configuration VALUES (
    'EUR', 0, 0, 0, 2, NULL, '2000-01-01', '2000-01-01', NULL, 0,
    '2000-01-01', 0, '2000-01-01', 0, 0, NULL, 0, 0, 0, 0,
    0, 0, NULL, 0, 0);

-- SMTP on this machine, port 25, no authentication.
INSERT INTO public.conf_email VALUES (
    0, 'localhost', 25, 0, NULL, NULL, NULL, NULL, NULL, NULL,
    NULL, NULL, NULL, NULL, ',');

INSERT INTO public.vocab VALUES (
    'Elément', 'Zone', 'Magasin', 'Adresse', 'Famille', 'Groupe', 'Centre de charge',
    'Famille de pièces', 'Groupe de pièces', 'Identifiant', 'Identifiant secondaire',
    'Référence pièce', 'N° de série', 'Configuration');

-- Automatic reminders off; no reminder run yet (the sign-in compares ddernctrlrel with today,
-- so it needs a date once AdminSyPret turns reminders on).
INSERT INTO public.relancesauto VALUES (0, 0, 0, 0, 0, NULL, NULL, NULL, '2000-01-01');

-- SYP / SYP, every right (the rights string as AdminSyPret builds it with every right on),
-- administrator. id_util as AdminSyPret makes it: password then name.
INSERT INTO public.utilisateurs VALUES (
    'SYPSYP', 'SYP', 'Administrateur', 'SYP', 0, 0,
    '111100000011000000001100000000100000000000000000000000000000',
    1, NULL, NULL, 'sypret@localhost', 1);

INSERT INTO public.devises VALUES ('EUR', 1);

-- Unit states: etatutil 1 usable, 0 not usable.
INSERT INTO public.etats VALUES ('BON', 'Bon état', 1);
INSERT INTO public.etats VALUES ('HS', 'Hors service', 0);
