# Works out the tables, columns and saved queries that 002's and 003's SQL strings and callers name; writes uses.json for gen.py.
# Usage: python3 extract.py && python3 gen.py <out folder>   (then copy the .sql files to 002_SOLTEREL/src/Schema and
# named_columns.txt to tests/SOLTEREL.Schema.Tests)
import re, os, sys, json, collections
ROOT=os.path.abspath(os.path.join(os.path.dirname(__file__),'../../../..'))
PARTS=['002_SOLTEREL/src','003_SyneRel/src']
KW=set('''select from where and or not in is null like order by group having as on inner left right outer join into values insert update set delete distinct top asc desc between true false union all exists count sum max min avg first last iif format int val cstr clng cint cdbl cdate len left right mid trim ucase lcase nz now date isnull year month day abs sgn round dateadd datediff datepart datevalue str switch join transform pivot yes no with case when then else end instr replace weekday hour minute second fix datevalue timevalue asc chr'''.split())
def files():
    for p in PARTS:
        for dp,dn,fn in os.walk(os.path.join(ROOT,p)):
            for f in fn:
                if f.lower().endswith('.vb'): yield os.path.join(dp,f)
def strip_comment(line):
    out=[];ins=False
    for i,c in enumerate(line):
        if c=='"': ins=not ins
        if c=="'" and not ins: return ''.join(out)
        out.append(c)
    s=''.join(out)
    if re.match(r'\s*REM\b',s,re.I): return ''
    return s
def logical_lines(text):
    buf='';start=0
    for n,l in enumerate(text.splitlines()):
        l=strip_comment(l).rstrip()
        if not buf: start=n+1
        if l.endswith(' _'):
            buf+=l[:-2]+' '; continue
        if re.search(r'(&|\+|,|\()\s*$',l) and not l.strip().startswith('#'):
            buf+=l+' '; continue
        buf+=l
        yield start,buf; buf=''
    if buf: yield start,buf
def split_args(s,i):
    # s[i]=='(' ; return list of arg strings and end index
    depth=0;ins=False;args=[];cur=''
    j=i
    while j<len(s):
        c=s[j]
        if c=='"': ins=not ins
        if not ins:
            if c=='(':
                depth+=1
                if depth==1: j+=1; continue
            elif c==')':
                depth-=1
                if depth==0: args.append(cur); return args,j
            elif c==',' and depth==1:
                args.append(cur);cur='';j+=1;continue
        cur+=c;j+=1
    args.append(cur);return args,j
def template(expr,vars):
    # turn VB string expression into template: literals kept, others -> ?
    expr=expr.strip()
    parts=[];i=0;out=''
    toks=re.findall(r'"(?:[^"]|"")*"|[^&+]+|[&+]',expr)
    for t in toks:
        t2=t.strip()
        if not t2 or t2 in '&+': continue
        if t2.startswith('"') and t2.endswith('"') and len(t2)>=2:
            out+=t2[1:-1].replace('""','"')
        elif re.fullmatch(r'[A-Za-z_][A-Za-z0-9_]*',t2) and t2.lower() in vars:
            out+=vars[t2.lower()]
        elif t2.lower() in ('vbcr','vbcrlf','vblf'): out+=' '
        else: out+=' ? '
    return out
SQLW=re.compile(r'\b(select|insert|update|delete|from)\b',re.I)
TBL=re.compile(r'^((tbl|qry)_\w+|church_db_names)$',re.I)
def parse_sql(sql):
    """return list of (table, [cols]) and main table"""
    s=sql
    toks=re.findall(r"\[[^\]]*\]|#[^#]*#|'[^']*'|\"[^\"]*\"|[A-Za-z_][A-Za-z0-9_]*|\d+(?:\.\d+)?|<=|>=|<>|[^\s]",s)
    res=collections.OrderedDict()
    def nm(t): return t[1:-1] if t.startswith('[') else t
    tables=[];alias={}
    low=[t.lower() for t in toks]
    for i,t in enumerate(toks):
        n=nm(t)
        if i>0 and low[i-1] in ('from','join','into','update') or (i>0 and toks[i-1]==',' and any(low[k]=='from' for k in range(max(0,i-6),i)) and TBL.match(n)):
            if TBL.match(n):
                tables.append(n); res.setdefault(n.lower(),set())
                # alias
                if i+1<len(toks):
                    a=toks[i+1]; 
                    if a.lower()=='as' and i+2<len(toks): a=toks[i+2]
                    if re.fullmatch(r'[A-Za-z_]\w*',a) and a.lower() not in KW: alias[a.lower()]=n.lower()
    for n in re.findall(r'\b((?:tbl|qry)_\w+|church_db_names)\b',s,re.I):
        res.setdefault(n.lower(),set())
    if not res: return res,None,[]
    main=tables[0].lower() if tables else next(iter(res))
    # columns
    qualified=set();bare=[]
    i=0
    while i<len(toks):
        t=toks[i]
        if i+2<len(toks) and toks[i+1]=='.' :
            a=nm(t).lower(); c=nm(toks[i+2])
            tb=alias.get(a,a)
            if tb in res and c!='*': res[tb].add(c)
            i+=3; continue
        n=nm(t)
        if (t.startswith('[') or re.fullmatch(r'[A-Za-z_]\w*',t)) and not TBL.match(n) and n.lower() not in KW and n.lower() not in alias and not (i+1<len(toks) and toks[i+1]=='(' and not t.startswith('[')):
            if n and not n.isdigit() and re.fullmatch(r'[A-Za-z_][\w ]*',n):
                bare.append(n)
        i+=1
    return res,main,bare
def scan():
    uses=collections.defaultdict(lambda:{'db':set(),'cols':collections.defaultdict(set),'files':set(),'sql':set(),'vals':collections.defaultdict(set)})
    # uses[table]['cols'][col] = set(kind)
    for f in files():
        txt=open(f,encoding='utf-8',errors='replace').read()
        vars={};chan={};last=None;curfn_global=False
        for ln,line in logical_lines(txt):
            if re.match(r'\s*((Public|Private|Friend|Protected|Shared|Overrides|Overloads)\s+)*(Sub|Function)\s',line,re.I):
                vars={};chan={};last=None
                curfn_global = 'global' in line.lower()
            # variable assignment of strings
            m=re.match(r'\s*(?:Dim\s+)?([A-Za-z_]\w*)(?:\s+As\s+String)?\s*(\+|&)?=\s*(.*)$',line,re.I)
            if m and '"' in m.group(3) and not re.match(r'(If|Return|Call)$',m.group(1),re.I):
                v=m.group(1).lower(); t=template(m.group(3),vars)
                if m.group(2): t=vars.get(v,'')+t
                vars[v]=t
            # find SQL-ish templates in this line: strings
            found=[]
            for mm in re.finditer(r'\b([A-Za-z_][\w.]*?)\s*\(',line):
                name=mm.group(1).split('.')[-1]
                ln_=name.lower()
                if ln_.startswith('open') or ln_.startswith('get_') or ln_ in ('oledbdataadapter','oledbcommand','sv_load','se_load','newse_load','sqlite'):
                    args,end=split_args(line,mm.end()-1)
                    if not args: continue
                    t=template(args[0],vars)
                    if not re.search(r'\b((tbl|qry)_\w+|church_db_names)',t,re.I): continue
                    if not SQLW.search(t) and not re.fullmatch(r'\s*\[?((tbl|qry)_\w+|church_db_names)\]?\s*;?\s*',t,re.I): continue
                    g = ('global' in line.lower() and ('oledb' in ln_)) or re.match(r'(open_?g|get_global|open_global|get_unique_global)',ln_)
                    found.append((name,t,bool(g),args))
            if not found:
                # plain SQL string in statement (e.g. CommandText, sql var built) - record tables only via vars later
                for mm in re.finditer(r'"([^"]*)"',line):
                    pass
            if not found:
                fn_global = False
                for mm in re.finditer(r'"((?:[^"]|"")*)"',line):
                    lit=mm.group(1)
                    if re.fullmatch(r'\s*\[?((tbl|qry)_\w+|Church_DB_Names)\]?\s*;?\s*',lit,re.I) or (SQLW.search(lit) and re.search(r'\b(from|into|update)\s+\[?(tbl|qry)_',lit,re.I)):
                        t=lit
                        g=('global' in line.lower()) or curfn_global
                        found.append(('lit',t,g,[]))
                        break
            for name,t,g,args in found:
                res,main,bare=parse_sql(t if SQLW.search(t) else 'SELECT * FROM '+t)
                if not main: continue
                for tb,cols in res.items():
                    u=uses[tb]; u['db'].add(('G' if g else 'F') if name!='lit' else ('g' if g else 'f')); u['files'].add(os.path.basename(f)); u['sql'].add(t)
                    for c in cols: u['cols'][c].add('sql')
                for c in bare: uses[main]['cols'][c].add('sqlbare')
                ch=re.sub(r'^(open|get_)','',name,flags=re.I).lower()
                chan[ch]=main; last=main
                if args and re.fullmatch(r'\s*[A-Za-z_]\w*\s*',args[0]) : pass
            # readers
            for mm in re.finditer(r'\b(View|Edit|RowData|New_View|New_RowData|Unique_View|Unique_RowData)(S?[A-Z]{1,3}[0-9]?(?:_NW2?)?L?)\s*\(\s*"([^"]+)"',line):
                kind,ch,col=mm.groups()
                ch=ch.lower()
                if ch.endswith('l') and ch[:-1] in chan: ch=ch[:-1]
                tb=chan.get(ch) or chan.get(ch.rstrip('l'))
                if kind.lower().startswith('unique'): tb=chan.get('global_id_db') or chan.get('id_db') or tb
                if tb: uses[tb]['cols'][col].add('read')
            for mm in re.finditer(r'\b(?:Edit|RowData)(S?[A-Z]{1,3}[0-9]?(?:_NW2?)?)\s*\(\s*"([^"]+)"\s*,\s*(?:[^,()]+,\s*)?([^)]*)\)',line):
                ch,col,val=mm.groups(); tb=chan.get(ch.lower())
                if tb: uses[tb]['vals'][col.lower()].add(val.strip()[:40])
            for mm in re.finditer(r'(?:\bMrow|\bSrow|\.Item|Fields|\bRows\([^()]*\))\s*\(\s*(?:[A-Za-z_]\w*\s*,\s*)?"([A-Za-z_][\w ]*)"\s*\)',line):
                if last: uses[last]['cols'][mm.group(1)].add('item')
    return uses
if __name__=='__main__':
    u=scan()
    u.pop('qry_1',None)
    for k,v in u.items():
        # a name met only as a bare string literal takes the database of that context; one that an opener names, the opener's
        up={d for d in v['db'] if d.isupper()}
        v['db']=up if up else {d.upper() for d in v['db']}
    out={k:{'db':sorted(v['db']),'cols':{c:sorted(s) for c,s in v['cols'].items()},'files':sorted(v['files']),'sql':sorted(v['sql']),'vals':{c:sorted(x) for c,x in v['vals'].items()}} for k,v in u.items()}
    json.dump(out,open(os.path.join(os.path.dirname(os.path.abspath(__file__)),'uses.json'),'w'),indent=1)
    print(len(out),'names', sum(1 for k in out if k.startswith('tbl')),'tbl', sum(1 for k in out if k.startswith('qry')),'qry')
