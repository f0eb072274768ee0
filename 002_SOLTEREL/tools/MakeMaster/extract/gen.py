# Writes SOLTEREL_Family.sql, SOLTEREL_Global.sql and named_columns.txt from uses.json (see extract.py).
import os
ROOT=os.path.abspath(os.path.join(os.path.dirname(__file__),'../../../..'))
import json,re,collections,sys
u=json.load(open(os.path.join(os.path.dirname(os.path.abspath(__file__)),'uses.json')))
SKIP_COL=lambda c: not re.fullmatch(r'[A-Za-z_][A-Za-z0-9_ .]*',c) or c.lower() in ('qry_1',)
def spell(names):
    # pick most common spelling; prefer one with capitals
    cnt=collections.Counter(names)
    return sorted(cnt, key=lambda n:(-cnt[n], n==n.lower(), n))[0]
u['church_db_names']['db']=['G']   # the church list lives in the global database (OpenGSV/OpenGSE)
# tables that 001's conversion copies from an older edition's files (Upgrade_DB's table order and skip lists):
# the current files must hold them too
src=open(ROOT+'/001_SOLTERELConversion/src/Upgrade_DB.vb').read()
glob_part=src[src.index('        Else\n            Table_Order(0) = "TBL_STARTUP"'):src.index('ReDim Reject_Tbl_Startup_Columns')]
for n in re.findall(r'"((?:tbl|TBL|Tbl)_\w+)"',src):
    k=n.lower()
    db='G' if ('"%s"'%n in glob_part) else 'F'
    if k=='tbl_startup': continue
    e=u.setdefault(k,{'db':[],'cols':{},'files':[],'sql':[],'vals':{}})
    if db not in e['db']: e['db']=sorted(set(e['db'])|{db})
tables={}; views={}
for name,v in u.items():
    cols=collections.defaultdict(list)
    for c in v['cols']:
        if SKIP_COL(c) or '.' in c and not name.startswith('qry'): continue
        if c.lower().startswith(('tbl_','qry_')) and '.' not in c: continue
        cols[c.lower()].append(c)
    d={'db':v['db'],'cols':{k:spell(x) for k,x in cols.items()},'sql':v['sql'],'vals':v['vals']}
    (views if name.startswith('qry_') else tables)[name]=d
# tbl_id tables
for t in tables:
    if t.startswith('tbl_id_'): tables[t]['cols'].setdefault('id_found','Id_found')
for t,d in tables.items():
    if not [c for c in d['cols'] if c!='dummy_key'] and t.endswith('_setup'):
        base=t[4:-6]
        d['cols'][base+'_id']=base.title()+'_Id'; d['cols'][base]=base.title()
allsql=collections.defaultdict(list)
for n,v in u.items():
    for s in v['sql']: allsql[n].append(s)
def evidence(col, sqls, vals):
    ev=collections.Counter()
    pat=re.compile(r'(?<![A-Za-z0-9_])\[?'+re.escape(col)+r'\]?\s*(=|<>|<=|>=|<|>)\s*(\(?\s*)(\S+)',re.I)
    for s in sqls:
        for m in pat.finditer(s):
            x=m.group(3)
            if x[0] in "'\"": ev['T']+=1
            elif x[0]=='#': ev['D']+=1
            elif x.lower().startswith(('true','false')): ev['B']+=1
            elif re.match(r'-?\d',x):
                ev['N' if x.strip(')').strip(';') not in ('0','-1') else 'N01']+=1
            elif x.startswith('?'): ev['N?']+=1
        if re.search(r'like\s*[\'"]?[^;]*'+re.escape(col),s,re.I): pass
    for x in vals.get(col.lower(),[]):
        xl=x.lower()
        if xl in ('true','false'): ev['B']+=1
        elif re.fullmatch(r'-?\d+',x): ev['N' if x not in ('0','-1') else 'N01']+=1
        elif xl.startswith(('val(','cint(','clng(','int(')): ev['N']+=1
        elif xl.startswith(('cdate(','now','today','date.')) or 'date' in xl and 'update' not in xl: ev['D']+=1
        elif x.startswith('"') or xl.startswith(('fix_','trim(','cstr(','ucase(','nothing')): ev['T']+=1
        elif xl.startswith(('cdbl(','cdec(','ccur(')): ev['R']+=1
    return ev
DATE_RE=re.compile(r'(^|_)(date\d?|birthdate|.*_date|date_in|date_out|dob|stamp|time_stamp|created|last_edit|backup_date|sign_in|sign_out|pickup_in|pickup_out|added_time)$',re.I)
MEMO_RE=re.compile(r'(notes?|comments?|memo|details|info|message|description|letter|scribble_pad|message_board|search_criteria|sort_list|document|data)$',re.I)
MONEY_RE=re.compile(r'(amount|cost|value|price|fee|total|pay|payment|balance|sms_cost)$',re.I)
BOOL_RE=re.compile(r'(tagged|hidden|locked|active|enable_\w+|enabled|include\w*|privacy|prospect|archive|archived|contact|decease|deceased|lock|bold|italic|underline|completed|approved|sent|checked|option_\w+|disable_\w+|every_\w+)$',re.I)
def coltype(t,col,d):
    c=col.lower()
    ev=evidence(c,d['sql'],d['vals'])
    if c in ('dummy_key',): return 'KEY'
    if ev['T']: return 'TEXT'
    if ev['D'] : return 'DATETIME'
    if ev['B'] and not ev['N']: return 'YESNO'
    if re.search(r'(_id|^id|_id\d|_no|_number|^id_found|_pos|position\d?|_position|count\d?|_count|days|_days|max|_max|priority\w*|frequency|year|week|^pin|size|width|height|left|top|margin|order)$',c) or c.endswith('id'):
        return 'LONG'
    if ev['N'] or ev['N?'] and not MEMO_RE.search(c): 
        if MONEY_RE.search(c): return 'CURRENCY'
        return 'LONG'
    if DATE_RE.search(c) and 'format' not in c and 'description' not in c and 'search' not in c and 'sort' not in c: return 'DATETIME'
    if MONEY_RE.search(c): return 'CURRENCY'
    if ev['B'] or ev['N01']: return 'YESNO'
    if BOOL_RE.search(c): return 'YESNO'
    if MEMO_RE.search(c): return 'MEMO'
    return 'TEXT'
def q(n): return '['+n+']'
def lev1(a,b):
    if abs(len(a)-len(b))>1 or a==b: return False
    if len(a)==len(b): return sum(x!=y for x,y in zip(a,b))==1
    if len(a)>len(b): a,b=b,a
    return any(b[:i]+b[i+1:]==a for i in range(len(b)))
def table_ddl(t,d):
    name=spell([t])
    ks=sorted(k for k in d['cols'] if len(k)>4)
    pairs=[(d['cols'][a],d['cols'][b]) for i,a in enumerate(ks) for b in ks[i+1:] if re.sub(r'([a-z])\1',r'\1',a.replace('_',''))==re.sub(r'([a-z])\1',r'\1',b.replace('_',''))]
    note=''.join('-- %s and %s: the callers read both spellings; both columns are kept (the fullest use).\n'%p for p in pairs)
    lines=['    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT']
    for k in sorted(d['cols'], key=lambda k:(not k.endswith('_id'),k)):
        if k=='dummy_key': continue
        ty=coltype(t,k,d)
        lines.append('    %s %s%s'%(q(d['cols'][k]),ty,' DEFAULT 0' if ty in ('LONG','YESNO','CURRENCY','DOUBLE') else ''))
    return note+'CREATE TABLE %s (\n%s\n);\n'%(q(t),',\n'.join(lines))
def toks(n): return set(x for x in re.split(r'[_\d]+',n.lower()) if x and x not in ('tbl','qry','load','list','report','find','the','and','order','all','setup'))
def view_ddl(v,d,db_tables):
    need={k:c for k,c in d['cols'].items() if k!='*'}
    vt=toks(v)
    # candidate tables
    def score(t):
        cov=sum(1 for k in need if k.split('.')[-1] in db_tables[t]['cols'] or k.split('.')[-1]=='dummy_key')
        nm=len(vt & toks(t))
        return (nm*10+cov-(5 if 'lock' in t and 'lock' not in v else 0), nm, -len(t))
    cands=sorted((t for t in db_tables if not t.startswith('tbl_id_')), key=score, reverse=True)
    primary=cands[0]
    chosen=[primary]; joins=[]
    have=lambda k,t: k in db_tables[t]['cols'] or k=='dummy_key'
    remaining=[k for k in need if not have(k.split('.')[-1],primary)]
    # a view named after its table (qry_x over tbl_x) takes what it lacks into that table rather than from joins
    while remaining and not vt <= toks(primary):
        best=None
        for t in db_tables:
            if t in chosen or t.startswith('tbl_id_'): continue
            cov=[k for k in remaining if have(k.split('.')[-1],t) and k.split('.')[-1]!='dummy_key']
            if not cov: continue
            # join key
            keys=[k for k in db_tables[t]['cols'] if k.endswith('_id') and any(k in db_tables[c]['cols'] for c in chosen)]
            if not keys: continue
            core=t in ('tbl_people','tbl_surname','tbl_personal_details','tbl_address')
            sc=(len(cov)+(2 if core else 0)-(3 if 'lock' in t else 0), len(vt&toks(t)))
            if best is None or sc>best[0]: best=(sc,t,keys,cov)
        if not best: break
        _,t,keys,cov=best
        # prefer key whose stem is in table name
        keys.sort(key=lambda k:(k[:-3] not in t, k))
        k=keys[0]; src=[c for c in chosen if k in db_tables[c]['cols']][0]
        joins.append((t,src,k)); chosen.append(t)
        remaining=[x for x in remaining if x not in cov]
    # columns not covered -> add to primary table
    for k in remaining:
        base=k.split('.')[-1]
        db_tables[primary]['cols'].setdefault(base, need[k].split('.')[-1])
    alias={t:'t%d'%i for i,t in enumerate(chosen)}
    sel=[]
    seen=set()
    for k,c in sorted(need.items()):
        base=k.split('.')[-1]
        if '.' in k:
            pref=k.split('.')[0]
            pref=re.sub(r'_\d+$','',pref)
            src=pref if pref in alias else next(t for t in chosen if have(base,t))
            sel.append('%s.%s AS %s'%(alias[src],q(db_tables[src]['cols'].get(base,'Dummy_Key')), q(c)))
            continue
        src=next(t for t in chosen if have(base,t))
        if base=='dummy_key': colname='Dummy_Key'
        else: colname=db_tables[src]['cols'][base]
        sel.append('%s.%s AS %s'%(alias[src],q(colname),q(colname)))
    if not sel: sel=['%s.*'%alias[primary]]
    elif 'dummy_key' not in need: sel.insert(0,'%s.[Dummy_Key] AS [Dummy_Key]'%alias[primary])
    frm='%s AS %s'%(q(primary),alias[primary])
    for t,src,k in joins:
        frm='(%s LEFT JOIN %s AS %s ON %s.%s = %s.%s)'%(frm,q(t),alias[t],alias[src],q(db_tables[src]['cols'][k]),alias[t],q(db_tables[t]['cols'][k]))
    return 'CREATE VIEW %s AS\n    SELECT %s\n    FROM %s;\n'%(q(v),',\n        '.join(sel),frm), primary, chosen
out={}
for db,label in (('F','SOLTEREL_Family'),('G','SOLTEREL_Global')):
    dbt={t:d for t,d in tables.items() if db in d['db']}
    vdefs=[]
    for v,d in sorted(views.items()):
        if db not in d['db']: continue
        ddl,prim,ch=view_ddl(v,d,dbt)
        vdefs.append((v,ddl,ch))
    s=['-- %s.Pas: schema of the %s database, worked out from the tables and saved queries (qry_..., as views)'%(label,'family' if db=='F' else 'global'),
       '-- that the SQL strings of 002/003 name and the columns their callers read. Plain SQLite DDL run through the Jet stand-in.',
       '-- Every table has the autonumber key Dummy_Key that the command builder and the callers use; Number and Yes/No',
       '-- columns default to 0, as Access gives them. Where callers spell a column two ways, each spelling is a column of',
       '-- its own (the fullest use); a note above a table names any such pair within it. Each view carries the Dummy_Key',
       '-- of its first table, so that the command builder can edit, add and delete rows of a one-table view.','']
    for t in sorted(dbt): s.append(table_ddl(t,dbt[t]))
    s.append('-- The settings rows that the programs read at row 0 (and the conversion writes into). The master is at the program\'s')
    s.append("-- database edition (Family_DB_Edition, Global_DB_Edition), as the start's upgrade check reads it.")
    if db=='F': s.append("INSERT INTO [tbl_startup] ([Version]) VALUES ('14.36');")
    else: s.append("-- A compacting every 20 starts (Check_if_Upgrade_is_Needed asks once the start count passes compacting_Total).")
    if db=='G': s.append("INSERT INTO [tbl_startup] ([Version], [compacting_Total]) VALUES ('14.001', 20);")
    if db=='F': s.append('INSERT INTO [tbl_format_default] DEFAULT VALUES;')
    if db=='G':
        s.append("INSERT INTO [church_db_names] ([Church1], [Church2], [Church3], [Church4], [Church5], [Church6], [Church7]) VALUES ('Church 1', 'Church 2', 'Church 3', 'Church 4', 'Church 5', 'Church 6', 'Church 7');")
        for t in ('tbl_email_setup','tbl_sms_setup','tbl_map_config'): s.append('INSERT INTO [%s] DEFAULT VALUES;'%t)
    s.append('')
    for v,ddl,ch in vdefs: s.append(ddl)
    out[label]='\n'.join(s)
    print(label,len(dbt),'tables',len(vdefs),'views',file=sys.stderr)
import os
os.makedirs(sys.argv[1],exist_ok=True)
for k,s in out.items(): open(os.path.join(sys.argv[1],k+'.sql'),'w').write(s)
# named columns for the test: name -> cols, per db
lst=[]
for db,label in (('F','Family'),('G','Global')):
    for n,d in sorted(list(tables.items())+list(views.items())):
        if db in d['db']:
            lst.append('%s\t%s\t%s'%(label,n,','.join(sorted(d['cols'].values(),key=str.lower))))
open(os.path.join(sys.argv[1],'named_columns.txt'),'w').write('\n'.join(lst)+'\n')
